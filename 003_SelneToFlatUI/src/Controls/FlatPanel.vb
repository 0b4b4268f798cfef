' Declares the state and designer settings of the themed FlatPanel over Panel, which exposes
' ParentTheme to satisfy IFlatControl; its designer attributes work as FlatListView's do.
Imports System.ComponentModel

Namespace Controls

    <System.ComponentModel.Designer(GetType(FlatPanelDesigner))>
    <System.Drawing.ToolboxBitmap(GetType(Panel))>
    Partial Public Class FlatPanel
        Inherits Panel

        Implements IFlatControl

        'Fields
        Private _controlMode As ControlUIMode
        ''' <summary>
        ''' Starts as Color.Empty. The panel's BorderColor defaults to "204, 206, 219", the same as
        ''' FlatListView's. Being Overridable, a derived class can replace how it is stored or
        ''' returned.
        ''' </summary>
        Private m_borderColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. Being Private, it can be set only by the panel's own code.
        ''' </summary>
        Private _borderColorFocus As Color
        ''' <summary>
        ''' An Integer field starts at 0. BorderLeftWidth declares 1 and is Overridable, so a
        ''' subclass may change its getter and setter.
        ''' </summary>
        Private m_borderLeftWidth As Integer
        ''' <summary>
        ''' Starts at 0. BorderRightWidth, also Overridable, declares 1, which keeps the default
        ''' frame even on both sides.
        ''' </summary>
        Private m_borderRightWidth As Integer
        ''' <summary>
        ''' Starts at 0. BorderTopWidth declares 1. Each side has its own setting, so any side can
        ''' be thickened or dropped independently.
        ''' </summary>
        Private m_borderTopWidth As Integer
        ''' <summary>
        ''' Starts at 0. BorderBottomWidth declares 1, completing four independent side widths that
        ''' each default to 1.
        ''' </summary>
        Private m_borderBottomWidth As Integer
        ''' <summary>
        ''' A horizontal FlatScrollBar reference, Nothing until assigned.
        ''' </summary>
        Private _hScrollBar As FlatScrollBar
        ''' <summary>
        ''' A vertical FlatScrollBar reference, Nothing until assigned. It is kept in a separate
        ''' field from the horizontal one.
        ''' </summary>
        Private _vScrollBar As FlatScrollBar
        ''' <summary>
        ''' Starts as False. ParentTheme declares True and, as in FlatListView, implements
        ''' IFlatControl.ParentTheme.
        ''' </summary>
        Private m_parentTheme As Boolean

        ''' <summary>
        ''' Gets or sets the width of the left border.
        ''' </summary>
        ''' <value>
        ''' The left border width.
        ''' </value>
        <Category("Appearance")>
        <Description("The width of the left border.")>
        <DefaultValue(1)>
        Public Overridable Property BorderLeftWidth As Integer

        ''' <summary>
        ''' Gets or sets the width of the right border.
        ''' </summary>
        ''' <value>
        ''' The right border width.
        ''' </value>
        <Category("Appearance")>
        <Description("The width of the right border.")>
        <DefaultValue(1)>
        Public Overridable Property BorderRightWidth As Integer

        ''' <summary>
        ''' Gets or sets the width of the top border.
        ''' </summary>
        ''' <value>
        ''' The top border width.
        ''' </value>
        <Category("Appearance")>
        <Description("The width of the top border.")>
        <DefaultValue(1)>
        Public Overridable Property BorderTopWidth As Integer

        ''' <summary>
        ''' Gets or sets the width of the bottom border.
        ''' </summary>
        ''' <value>
        ''' The bottom border width.
        ''' </value>
        <Category("Appearance")>
        <Description("The width of the bottom border.")>
        <DefaultValue(1)>
        Public Overridable Property BorderBottomWidth As Integer


        ''' <summary>
        ''' Gets or sets the FlatPanel border color.
        ''' </summary>
        ''' <value>
        ''' The border color.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The FlatPanel border color.")>
        <DefaultValue(GetType(Color), "204, 206, 219")>
        Public Overridable Property BorderColor As Color

        ''' <summary>
        ''' Gets or sets a value indicating whether to allow the control to inherit the parent control theme.
        ''' </summary>
        ''' <value>
        ''' <c>true</c> if allow the control to inherit the parent control theme; otherwise, <c>false</c>.
        ''' </value>
        <Category("Appearance")>
        <Description("True to allow the control to inherit the parent control theme.")>
        <DefaultValue(True)>
        Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

    End Class

End Namespace
