' Defines a window caption button built on NoFocusCueButton. ButtonType picks close, maximize,
' minimize or menu, and separate background and icon colours cover the hovered, pressed and
' disabled states. ToolboxItem(False) keeps the button out of the Toolbox, so it is not offered
' for drag-and-drop onto a form. FormControlButtonDesigner supplies its design-time behaviour.
Imports System.ComponentModel

Namespace Controls
<Designer(GetType(FormControlButtonDesigner)),
ToolboxItem(False)>
Partial Public Class FormControlButton
	Inherits NoFocusCueButton
	Implements IFlatControl

#Region "Variables"

	Private m_UIMode As ControlUIMode
	Private m_AccentColor As Color

	''' <summary>
	''' Pen and Brush wrap GDI+ resources and implement IDisposable, unlike the Color fields beside
	''' them.
	''' </summary>
	Private m_IconPen As Pen
	Private m_BackBrush As Brush
	Private m_CurrentBackColor As Color
	Private m_ButtonType As ControlButtonType
	Private m_IsMouseOver As Boolean
	Private m_IsMouseDown As Boolean
	Private m_MouseHoverBackColor As Color
	Private m_MouseDownBackColor As Color
	Private m_IconColor As Color
	Private m_MouseHoverIconColor As Color
	Private m_MouseDownIconColor As Color
	Private m_ParentTheme As Boolean

#End Region

#Region "Properties"

#Region "Semi Standard Properties"

	''' <summary>
	''' Control button type.
	''' </summary>
	Public Enum ControlButtonType
		Close
		Maximize
		Minimize
		Menu
	End Enum

	''' <summary>
	''' The default is Close, so a Close button is left out of designer code. EditorBrowsable(Always) and Browsable(True) keep the property listed
	''' in IntelliSense and the Properties window.
	''' </summary>
	<EditorBrowsable(EditorBrowsableState.Always),
	 Browsable(True),
	 DefaultValue(GetType(ControlButtonType), "Close"),
	 Category("Appearance"),
	 Description("The Control Button type.")>
	Public Property ButtonType As ControlButtonType

	''' <summary>
	''' The hover and pressed defaults swap roles. Hover puts a white 255, 255, 255 background
	''' behind a 0, 122, 204 icon, while pressed puts a white icon on a 0, 122, 204 background.
	''' </summary>
	<EditorBrowsable(EditorBrowsableState.Always),
	 Browsable(True),
	 DefaultValue(GetType(Color), "255, 255, 255"),
	 Category("Appearance"),
	 Description("The background color of the Control Button when the mouse enters the button.")>
	Public Property MouseHoverBackColor As Color

	<EditorBrowsable(EditorBrowsableState.Always),
	 Browsable(True),
	 DefaultValue(GetType(Color), "0, 122, 204"),
	 Category("Appearance"),
	 Description("The background color of the Control Button when the button is clicked.")>
	Public Property MouseDownBackColor As Color

	<EditorBrowsable(EditorBrowsableState.Always),
	 Browsable(True),
	 DefaultValue(GetType(Color), "30, 30, 30"),
	 Category("Appearance"),
	 Description("The Control Button icon color.")>
	Public Property IconColor As Color

	<EditorBrowsable(EditorBrowsableState.Always),
	 Browsable(True),
	 DefaultValue(GetType(Color), "0, 122, 204"),
	 Category("Appearance"),
	 Description("The color of the Control Button icon when the mouse enters the button.")>
	Public Property MouseHoverIconColor As Color

	<EditorBrowsable(EditorBrowsableState.Always),
	 Browsable(True),
	 DefaultValue(GetType(Color), "255, 255, 255"),
	 Category("Appearance"),
	 Description("The color of the Control Button icon when the button is clicked.")>
	Public Property MouseDownIconColor As Color

	<EditorBrowsable(EditorBrowsableState.Always),
	 Browsable(True),
	 DefaultValue(GetType(Color), "153, 153, 153"),
	 Category("Appearance"),
	 Description("The color of the Control Button icon when the button is disabled.")>
	Public Property DisabledIconColor As Color

	<Category("Appearance"),
	Description("True to allow the control to inherit the parent control theme."),
	DefaultValue(True)>
	Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

#End Region

End Class
End Namespace
