' Code-behind for the toggle-switch settings form, with no members of its own.
Imports SelneTo.FlatUI.Theme
Imports SelneTo.FlatUI

Friend Class FrmSettings
End Class
