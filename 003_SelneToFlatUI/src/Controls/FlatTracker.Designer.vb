Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FlatTracker

	Private components As System.ComponentModel.IContainer

End Class
End Namespace
