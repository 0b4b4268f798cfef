' Extends MaskedTextBox with flat border colours for a normal and a focused state, plus the
' IFlatControl theme flag. The Designer attribute hands design-time behaviour to
' FlatMaskedTextBoxDesigner in place of the stock masked text box designer.
Imports System.ComponentModel

Namespace Controls
<Designer(GetType(FlatMaskedTextBoxDesigner)),
ToolboxBitmap(GetType(System.Windows.Forms.MaskedTextBox))>
Partial Public Class FlatMaskedTextBox
	Inherits MaskedTextBox
	Implements IFlatControl


	Private m_UIMode As ControlUIMode
	Private m_AccentColor As Color
	Private m_DrawBorder As Boolean
	Private m_BorderColor As Color
	Private m_BorderActiveColor As Color
	Private m_ParentTheme As Boolean

	<Category("Appearance"),
	 Description("True to draw a border around the Flat MaskedTextBox control."),
	 DefaultValue(True)>
	Public Property DrawBorder As Boolean

	<Localizable(True),
	 Category("Appearance"),
	 Description("The border color of the Flat MaskedTextBox control in the normal state."),
	 DefaultValue(GetType(Color), "204, 206, 219")>
	Public Property BorderColor As Color

	''' <summary>
	''' This pairs with BorderColor. The descriptions give that one for the unfocused border and
	''' this one, defaulting to 0, 122, 204, for the focused border.
	''' </summary>
	<Localizable(True),
	 Category("Appearance"),
	 Description("The border color of the Flat MaskedTextBox control when the control has focus."),
	 DefaultValue(GetType(Color), "0, 122, 204")>
	Public Property BorderActiveColor As Color

	<Category("Appearance"),
	 Description("True to allow the control to inherit the parent control theme."),
	 DefaultValue(True)>
	Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme


End Class
End Namespace
