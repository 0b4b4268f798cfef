' Stand-in for the BetterListView control, which cannot be had here: the WinForms ListView, which
' gives FlatListView all that it uses.
Namespace ComponentOwl.BetterListView
    Public Class BetterListView
        Inherits ListView
    End Class
End Namespace
