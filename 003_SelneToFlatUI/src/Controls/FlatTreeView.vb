' Declares the appearance settings of a tree view that paints its own nodes. These are separate
' back, fore and border colours for selected nodes, hot-tracked nodes and nodes selected while the
' control lacks focus, plus colours for the expand/collapse glyph, the check box and the check
' mark in several states, and a switch to hide check boxes on root-level nodes. Every property
' only stores into its field. Some setters also call Invalidate; the others take effect only when
' the control next repaints for another reason. The class also holds two FlatScrollBar fields, a
' ScrollBars setting, a ReadOnly border pen and back brush, and fixed sizes for glyphs, check
' boxes and padding.
Imports System.ComponentModel

Namespace Controls
<ToolboxBitmap(GetType(TreeView))>
Partial Public Class FlatTreeView
    Inherits TreeView
    Implements IFlatControl

#Region " Fields "

    Private _UIMode As ControlUIMode
    Private _AccentColor As Color
    ''' <summary>
    ''' bpi backs the BorderColor property.
    ''' </summary>
    Private bpi As Color
    Private _ParentTheme As Boolean
    Private _DisabledForeColor As Color
    Private _NonFocusedSelectedNodeBackColor As Color
    Private _NonFocusedSelectedNodeForeColor As Color
    Private _SelectedNodeBackColor As Color
    Private _SelectedNodeForeColor As Color
    Private _SelectedNodeBorderColor As Color
    ''' <summary>
    ''' bpl backs HotNodeBackColor, and bpm on the next line backs HotNodeForeColor.
    ''' </summary>
    Private bpl As Color
    Private bpm As Color
    ''' <summary>
    ''' One FlatScrollBar field is kept for each direction, next to the ScrollBars setting that
    ''' names which directions apply.
    ''' </summary>
    Private _VerticalScrollBar As FlatScrollBar
    Private _HorizontalScrollBar As FlatScrollBar
    Private _ScrollBars As ScrollBars
    ''' <summary>
    ''' Both references are ReadOnly, so the pen and brush objects stay the same for the control's
    ''' lifetime even when colours change.
    ''' </summary>
    ReadOnly _BorderPen As Pen
    ReadOnly _BackBrush As SolidBrush
    ''' <summary>
    ''' The sizes are compile-time constants, so glyph, check-box and text spacing cannot change per
    ''' instance.
    ''' </summary>
    Private Const GLYPH_WIDTH As Integer = 12
    Private Const GLYPH_HEIGHT As Integer = 12
    Private Const GLYPH_PADDING As Integer = 4
    Private Const CHECKBOX_WIDTH As Integer = 12
    Private Const CHECKBOX_HEIGHT As Integer = 12
    Private Const CHECKMARK_SIZE As Integer = 6
    Private Const CHECKBOX_PADDING As Integer = 4
    Private Const TEXT_PADDING As Integer = 4
    Private _HotNodeBorderColor As Color
    Private _NonFocusedSelectedNodeBorderColor As Color
    Private _PlusMinusColor As Color
    Private _SelectedPlusMinusColor As Color
    Private _HotPlusMinusColor As Color
    Private _CheckBoxColor As Color
    Private _SelectedCheckBoxColor As Color
    Private _HotCheckBoxColor As Color
    Private _CheckMarkColor As Color
    Private _HotCheckMarkColor As Color
    ''' <summary>
    ''' Backing field for HideLevel0CheckBoxes; like the colours, it starts at the type default
    ''' unless assigned.
    ''' </summary>
    Private _HideLevel0CheckBoxes As Boolean
#End Region

#Region " Properties "

    ''' <summary>
    ''' Gets or sets the forecolor of the Flat TreeView control when disabled.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The forecolor of the Flat TreeView control when disabled.")>
    <DefaultValue(GetType(Color), "Gray")>
    Public Property DisabledForeColor As Color
        Get
            Return _DisabledForeColor
        End Get
        Set(ByVal value As Color)
            ' The DefaultValue attributes in this class only tell the designer which value to omit
            ' from generated code and what Reset restores; they do not assign the fields.
            _DisabledForeColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the border color of the Flat TreeView control.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The border color of the Flat TreeView control.")>
    <DefaultValue(GetType(Color), "204, 206, 219")>
    Public Property BorderColor As Color
        Get
            Return bpi
        End Get
        Set(ByVal value As Color)
            ' Writes bpi, the same field returned by the getter, then queues a repaint so the new
            ' border colour is drawn.
            bpi = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node background color when the node is selected.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node background color when the node is selected.")>
    <DefaultValue(GetType(Color), "223, 242, 255")>
    Public Property SelectedNodeBackColor As Color
        Get
            Return _SelectedNodeBackColor
        End Get
        Set(ByVal value As Color)
            ' The selected-node colours from here to SelectedNodeBorderColor each request a
            ' repaint, so a change shows at once.
            _SelectedNodeBackColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node forecolor when the node is selected.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node forecolor when the node is selected.")>
    <DefaultValue(GetType(Color), "Black")>
    Public Property SelectedNodeForeColor As Color
        Get
            Return _SelectedNodeForeColor
        End Get
        Set(ByVal value As Color)
            _SelectedNodeForeColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node border color when the node is selected.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node border color when the node is selected.")>
    <DefaultValue(GetType(Color), "132, 206, 255")>
    Public Property SelectedNodeBorderColor As Color
        Get
            Return _SelectedNodeBorderColor
        End Get
        Set(ByVal value As Color)
            _SelectedNodeBorderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node background color when the node is hot tracked.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node background color when the node is hot tracked.")>
    <DefaultValue(GetType(Color), "223, 242, 255")>
    Public Property HotNodeBackColor As Color
        Get
            Return bpl
        End Get
        Set(ByVal value As Color)
            ' Stored in bpl; the getter returns the same field, and Invalidate queues a repaint.
            bpl = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node forecolor when the node is hot tracked.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node forecolor when the node is hot tracked.")>
    <DefaultValue(GetType(Color), "Black")>
    Public Property HotNodeForeColor As Color
        Get
            Return bpm
        End Get
        Set(ByVal value As Color)
            ' Stored in bpm; the getter returns the same field, and Invalidate queues a repaint.
            bpm = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node border color when the node is hot tracked.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node border color when the node is hot tracked.")>
    <DefaultValue(GetType(Color), "223, 242, 255")>
    Public Property HotNodeBorderColor As Color
        Get
            Return _HotNodeBorderColor
        End Get
        Set(ByVal value As Color)
            ' No Invalidate here, so a new hot border colour appears only after something else
            ' repaints. Its default matches HotNodeBackColor's default of 223, 242, 255, so by
            ' default the hot border blends into the hot background.
            _HotNodeBorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node background color when the node is selected and the control has no focus.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node background color when the node is selected and the control has no focus.")>
    <DefaultValue(GetType(Color), "246, 246, 246")>
    Public Property NonFocusedSelectedNodeBackColor As Color
        Get
            Return _NonFocusedSelectedNodeBackColor
        End Get
        Set(ByVal value As Color)
            ' No repaint is requested. The default of 246, 246, 246 differs from the focused
            ' selection's 223, 242, 255, which is what sets focused and unfocused selection apart
            ' by default.
            _NonFocusedSelectedNodeBackColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node forecolor when the node is selected and the control has no focus.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node forecolor when the node is selected and the control has no focus.")>
    <DefaultValue(GetType(Color), "Black")>
    Public Property NonFocusedSelectedNodeForeColor As Color
        Get
            Return _NonFocusedSelectedNodeForeColor
        End Get
        Set(ByVal value As Color)
            ' Stored only; a node that is already selected and unfocused keeps its old fore colour
            ' on screen until the next repaint.
            _NonFocusedSelectedNodeForeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the node border color when the node is selected and the control has no focus.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The node border color when the node is selected and the control has no focus.")>
    <DefaultValue(GetType(Color), "218, 218, 218")>
    Public Property NonFocusedSelectedNodeBorderColor As Color
        Get
            Return _NonFocusedSelectedNodeBorderColor
        End Get
        Set(ByVal value As Color)
            ' Stored only; unlike SelectedNodeBorderColor, this setter does not invalidate.
            _NonFocusedSelectedNodeBorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the color of the expand/collapse images in the Normal state.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The color of the expand/collapse images in the Normal state.")>
    <DefaultValue(GetType(Color), "121, 121, 121")>
    Public Property PlusMinusColor As Color
        Get
            Return _PlusMinusColor
        End Get
        Set(ByVal value As Color)
            ' This setter and the other glyph, check-box and check-mark colour setters below only
            ' store the value and call no Invalidate.
            _PlusMinusColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the color of the expand/collapse images when the node is selected
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The color of the expand/collapse images when the node is selected.")>
    <DefaultValue(GetType(Color), "121, 121, 121")>
    Public Property SelectedPlusMinusColor As Color
        Get
            Return _SelectedPlusMinusColor
        End Get
        Set(ByVal value As Color)
            ' Its default equals PlusMinusColor's 121, 121, 121, so with default settings
            ' selecting a node does not change the glyph colour.
            _SelectedPlusMinusColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the color of the expand/collapse images when the node is hot tracked.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The color of the expand/collapse images when the node is hot tracked.")>
    <DefaultValue(GetType(Color), "0, 132, 219")>
    Public Property HotPlusMinusColor As Color
        Get
            Return _HotPlusMinusColor
        End Get
        Set(ByVal value As Color)
            ' Stored only. Its default of 0, 132, 219 is the one glyph default that differs from
            ' the normal glyph colour, so only hot tracking changes the glyph by default.
            _HotPlusMinusColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the check box color in the Normal state.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check box color in the Normal state.")>
    <DefaultValue(GetType(Color), "166, 166, 166")>
    Public Property CheckBoxColor As Color
        Get
            Return _CheckBoxColor
        End Get
        Set(ByVal value As Color)
            ' Stored only. Its default of 166, 166, 166 is the normal-state box colour that the
            ' selected and hot colours replace.
            _CheckBoxColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the check box color when the node is selected
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check box color when the node is selected")>
    <DefaultValue(GetType(Color), "0, 149, 249")>
    Public Property SelectedCheckBoxColor As Color
        Get
            Return _SelectedCheckBoxColor
        End Get
        Set(ByVal value As Color)
            ' Stored only. Its default equals HotCheckBoxColor's 0, 149, 249, so selected and hot
            ' check boxes look the same unless one is changed.
            _SelectedCheckBoxColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the check box color when the node is hot tracked.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check box color when the node is hot tracked.")>
    <DefaultValue(GetType(Color), "0, 149, 249")>
    Public Property HotCheckBoxColor As Color
        Get
            Return _HotCheckBoxColor
        End Get
        Set(ByVal value As Color)
            ' Stored only; no repaint follows.
            _HotCheckBoxColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the check mark color in the Normal state.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check mark color in the Normal state.")>
    <DefaultValue(GetType(Color), "30, 30, 30")>
    Public Property CheckMarkColor As Color
        Get
            Return _CheckMarkColor
        End Get
        Set(ByVal value As Color)
            ' Stored only. Its default equals HotCheckMarkColor's 30, 30, 30, so hot tracking
            ' leaves the mark unchanged by default.
            _CheckMarkColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the check mark color when the node is hot tracked.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The check mark color when the node is hot tracked.")>
    <DefaultValue(GetType(Color), "30, 30, 30")>
    Public Property HotCheckMarkColor As Color
        Get
            Return _HotCheckMarkColor
        End Get
        Set(ByVal value As Color)
            ' Stored only; no repaint follows.
            _HotCheckMarkColor = value
        End Set
    End Property

    ''' <summary>
    ''' True to hide the check boxes of nodes at level 0.
    ''' </summary>
    <Category("Appearance")>
    <Description("True to hide the check boxes of nodes at level 0.")>
    <DefaultValue(False)>
    Public Property HideLevel0CheckBoxes As Boolean
        Get
            Return _HideLevel0CheckBoxes
        End Get
        Set(ByVal value As Boolean)
            ' Level 0 means root nodes, whose TreeNode.Level is 0. Invalidate queues a repaint so
            ' the change shows without further input.
            _HideLevel0CheckBoxes = value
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
