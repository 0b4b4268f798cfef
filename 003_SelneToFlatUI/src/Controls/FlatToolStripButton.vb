' Defines the button type a flat toolbar holds: a FlatButton that can also present itself as a
' separator or a label, carry tooltip text, open a context menu in a chosen direction and align to
' either end of the strip. It is hidden from the toolbox and has its own designer, so instances
' are not dragged onto forms directly. Most overrides forward straight to FlatButton, leaving
' behaviour unchanged while redeclaring the members in this class. A Friend ButtonClick event is
' visible only to code in the same assembly.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.Design
Imports System.Security.Permissions

Namespace Controls

    ''' <summary>
    ''' ToolboxItem(False) keeps the type off the toolbox. FlatToolStripButtonDesigner governs how
    ''' an instance behaves on the design surface.
    ''' </summary>
    <Designer(GetType(FlatToolStripButtonDesigner))>
    <ToolboxItem(False)>
    Public Class FlatToolStripButton
        Inherits FlatButton

#Region " Variables "

        Private isSeparator As Boolean
        Private isLabel As Boolean
        Private tipText As String
        Private itemMenu As ContextMenuStrip
        Private itemAlignment As ToolStripItemAlignment
        Private menuDirection As ToolStripDropDownDirection
        Private separatorColor As Color

#End Region

#Region " Properties "

        ''' <summary>
        ''' ToolTipText is auto-implemented and Localizable. When the form is localized, each
        ''' culture's text goes to resources.
        ''' </summary>
        <Localizable(True)>
        <Category("Behavior")>
        <Description("The tooltip text associated with this ToolStripButton.")>
        Public Property ToolTipText As String

        ''' <summary>
        ''' The default is ToolStripDropDownDirection.BelowRight; the designer only writes this
        ''' property when another direction is chosen.
        ''' </summary>
        <Category("Behavior")>
        <Description("The direction of the ContextMenuStrip associated with this Flat ToolStripButton.")>
        <DefaultValue(GetType(ToolStripDropDownDirection), "BelowRight")>
        Public Property ContextMenuStripDirection As ToolStripDropDownDirection

        <Category("Layout")>
        <Description("Indicates whether the item aligns towards the beginning or end of the ToolStrip.")>
        <DefaultValue(0)>
        Public Property Alignment As ToolStripItemAlignment

        <Localizable(True)>
        <Category("Appearance")>
        <Description("The color of the separator button.")>
        <DefaultValue(GetType(Color), "217, 217, 217")>
        Public Property ToolStripSeparatorColor As Color

        ''' <summary>
        ''' ToolStripSeparator and ToolStripLabel are separate auto-implemented flags. Setting one
        ''' does not clear the other.
        ''' </summary>
        <Category("Appearance")>
        <Description("True to draw the Flat ToolStripButton as a separator button in the Flat ToolStrip.")>
        <DefaultValue(False)>
        Public Property ToolStripSeparator As Boolean

        <Category("Appearance")>
        <Description("True to draw the Flat ToolStripButton as a Label in the Flat ToolStrip.")>
        <DefaultValue(False)>
        Public Property ToolStripLabel As Boolean

        ''' <summary>
        ''' Getter and setter pass straight through to FlatButton. Only the Description shown in the
        ''' property grid is specific to this class.
        ''' </summary>
        <Description("The Flat ToolStripButton control UI mode.")>
        Public Overrides Property UIMode As ControlUIMode
            Get
                Return MyBase.UIMode
            End Get
            Set
                MyBase.UIMode = Value
            End Set
        End Property

        ''' <summary>
        ''' The six mouse-hover and mouse-down colour overrides all read and write the base value
        ''' unchanged. Any value set here behaves exactly as on a plain FlatButton.
        ''' </summary>
        Public Overrides Property MouseHoverBackColor As Color
            Get
                Return MyBase.MouseHoverBackColor
            End Get
            Set
                MyBase.MouseHoverBackColor = Value
            End Set
        End Property

        Public Overrides Property MouseHoverBorderColor As Color
            Get
                Return MyBase.MouseHoverBorderColor
            End Get
            Set
                MyBase.MouseHoverBorderColor = Value
            End Set
        End Property

        Public Overrides Property MouseHoverForeColor As Color
            Get
                Return MyBase.MouseHoverForeColor
            End Get
            Set
                MyBase.MouseHoverForeColor = Value
            End Set
        End Property

        Public Overrides Property MouseDownBackColor As Color
            Get
                Return MyBase.MouseDownBackColor
            End Get
            Set
                MyBase.MouseDownBackColor = Value
            End Set
        End Property

        Public Overrides Property MouseDownBorderColor As Color
            Get
                Return MyBase.MouseDownBorderColor
            End Get
            Set
                MyBase.MouseDownBorderColor = Value
            End Set
        End Property

        Public Overrides Property MouseDownForeColor As Color
            Get
                Return MyBase.MouseDownForeColor
            End Get
            Set
                MyBase.MouseDownForeColor = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the base size, so a new button starts at the same size as a FlatButton.
        ''' </summary>
        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return MyBase.DefaultSize
            End Get
        End Property

        Protected Overrides ReadOnly Property ShowFocusCues As Boolean
            Get
                Return MyBase.ShowFocusCues
            End Get
        End Property

#End Region

#Region " Events "

        ''' <summary>
        ''' The delegate is Friend like the event that uses it. The event's handler type can then be
        ''' no more visible than the event itself.
        ''' </summary>
        Friend Delegate Sub ClickEventHandler(sender As Object, e As EventArgs)

        Friend Event ButtonClick As ClickEventHandler

#End Region

    End Class
End Namespace
