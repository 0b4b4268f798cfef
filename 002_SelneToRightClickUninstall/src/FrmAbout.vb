Partial Friend Class FrmAbout

End Class
