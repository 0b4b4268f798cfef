' Adds a placeholder hint, an optional border and separate normal and focused border colours to a
' text box. Each appearance setter stores its value and calls Invalidate so the change is painted.
' ParentTheme is the exception: it only stores its flag.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

Namespace Controls
<Designer(GetType(FlatMaskedTextBoxDesigner))>
<ToolboxBitmap(GetType(TextBox))>
Partial Public Class FlatTextBox
    Inherits TextBox
    Implements IFlatControl

#Region " Fields "
    Private _UIMode As ControlUIMode
    ''' <summary>
    ''' bkt backs BorderColor; bkv on the next line backs BorderActiveColor.
    ''' </summary>
    Private bkt As Color
    Private _ParentTheme As Boolean
    Private bkv As Color
    Private _AccentColor As Color
    ''' <summary>
    ''' One FlatScrollBar field is held for each direction.
    ''' </summary>
    Private _VerticalScrollBar As FlatScrollBar
    Private _HorizontalScrollBar As FlatScrollBar
    Private Const BORDER_WIDTH As Integer = 1
    Private Const BORDER_OFFSET As Integer = 2
    ''' <summary>
    ''' Placeholder has no DefaultValue attribute, unlike the other properties here.
    ''' </summary>
    Private _Placeholder As String
    Private _DrawBorder As Boolean
#End Region


#Region " Properties "

    ''' <summary>
    ''' Gets or sets the hint associated with the Flat TextBox control.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The hint associated with the Flat TextBox control.")>
    Public Property Placeholder As String
        Get
            Return _Placeholder
        End Get
        Set(ByVal value As String)
            ' Any string is stored as given, including Nothing or an empty string.
            _Placeholder = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets a value indicating whether to draw a border around the Flat TextBox control.
    ''' </summary>
    <Category("Appearance")>
    <Description("True to draw a border around the Flat TextBox control.")>
    <DefaultValue(True)>
    Public Property DrawBorder As Boolean
        Get
            Return _DrawBorder
        End Get
        Set(ByVal value As Boolean)
            _DrawBorder = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the border color of the Flat TextBox control in the normal state.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat TextBox control in the normal state.")>
    <DefaultValue(GetType(Color), "204, 206, 219")>
    Public Property BorderColor As Color
        Get
            Return bkt
        End Get
        Set(ByVal value As Color)
            ' Writes bkt, the field the getter returns.
            bkt = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the border color of the Flat TextBox control when the control has focus.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat TextBox control when the control has focus.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Public Property BorderActiveColor As Color
        Get
            Return bkv
        End Get
        Set(ByVal value As Color)
            ' Writes bkv, the field the getter returns; the repaint lets a focused control show
            ' the new colour.
            bkv = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    '''  Determines whether to draw the control using the current theme. 
    ''' </summary>
    <Category("Appearance")>
    <Description("True to allow the control to inherit the parent control theme.")>
    <DefaultValue(True)>
    Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme
        Get
            Return _ParentTheme
        End Get
        Set(ByVal value As Boolean)
            ' Only the flag is stored, with no repaint.
            _ParentTheme = value
        End Set
    End Property

#End Region

End Class
End Namespace
