' Declares the state and designer settings of the themed FlatListView over BetterListView, which exposes
' ParentTheme to satisfy IFlatControl. The Category, Description, DefaultValue and Localizable
' attributes drive the Properties window. The designer writes a property into InitializeComponent
' only when its value differs from its DefaultValue, and Reset restores that value. Localizable
' values go to the form's resources when the form is localized. DefaultValue assigns nothing, so
' runtime matches the designer only if a constructor stores the same value. ToolboxBitmap reuses
' the stock control's toolbox icon.
Imports System.ComponentModel

Namespace Controls

    <System.ComponentModel.Designer(GetType(FlatListViewDesigner))>
    <System.Drawing.ToolboxBitmap(GetType(ListView))>
    Partial Public Class FlatListView
        Inherits ComponentOwl.BetterListView.BetterListView

        Implements IFlatControl

        ' Fields
        Private _controlMode As ControlUIMode
        ''' <summary>
        ''' Color is a value type, so this field starts as Color.Empty (alpha 0, IsEmpty True) until
        ''' code assigns it. The DisabledForeColor property declares the named colour Gray as its
        ''' designer default.
        ''' </summary>
        Private m_disabledForeColor As Color
        ''' <summary>
        ''' A Boolean field starts as False, while DrawBorder declares True as its designer default.
        ''' The two agree only after an explicit assignment.
        ''' </summary>
        Private m_drawBorder As Boolean
        ''' <summary>
        ''' Starts as Color.Empty. The BorderColor default text "204, 206, 219" is parsed by
        ''' ColorConverter into an opaque colour with red 204, green 206 and blue 219.
        ''' </summary>
        Private m_borderColor As Color
        ''' <summary>
        ''' A FlatScrollBar reference, Nothing until assigned. The list view holds a single one
        ''' here, while FlatPanel holds a horizontal and a vertical field.
        ''' </summary>
        Private _hScrollBar As FlatScrollBar
        ''' <summary>
        ''' ReadOnly fixes only the reference, which can be assigned just in a constructor or field
        ''' initializer. The Pen's Color and Width stay mutable in place. Pen wraps a GDI+ handle
        ''' and implements IDisposable.
        ''' </summary>
        Private ReadOnly _borderPen As Pen
        ''' <summary>
        ''' The same ReadOnly rule applies as for the pen: the SolidBrush object cannot be replaced
        ''' after construction, but its Color can be changed in place. It also wraps a GDI+ handle.
        ''' </summary>
        Private ReadOnly _backgroundBrush As SolidBrush
        ''' <summary>
        ''' Integer fields start at 0, which is also the index of the first column. A zero here
        ''' cannot, by itself, tell column 0 apart from no column.
        ''' </summary>
        Private _hotColumnIndex As Integer
        ''' <summary>
        ''' Kept in a separate field from the hot index, so the two can name different columns at
        ''' the same moment. It also starts at 0.
        ''' </summary>
        Private _pressedColumnIndex As Integer
        ''' <summary>
        ''' Starts as Color.Empty. Being Private, it can be set only by the class's own code.
        ''' </summary>
        Private m_accentColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. The header colour defaults declared below step down per channel
        ''' from 251 (normal) to 230 (hot) to 217 (pressed), so each state is visibly darker than
        ''' the last.
        ''' </summary>
        Private _columnHeaderBackColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. ColumnBackColorHot's default is 230 on all three channels, 21
        ''' below the normal header's 251.
        ''' </summary>
        Private _columnHeaderBackColorHot As Color
        ''' <summary>
        ''' Starts as Color.Empty. ColumnBackColorPressed's default of 217 per channel sits 13 below
        ''' the hot header's 230.
        ''' </summary>
        Private _columnHeaderBackColorPressed As Color
        ''' <summary>
        ''' Starts as Color.Empty. ColumnBorderColor defaults to "195, 198, 213", a grey with the
        ''' blue channel highest, in line with BorderColor's 204, 206, 219.
        ''' </summary>
        Private _columnHeaderBorderColor As Color
        ''' <summary>
        ''' An Integer field starts at 0, whereas GroupSeparatorWidth declares 1 as its designer
        ''' default.
        ''' </summary>
        Private m_groupSeparatorWidth As Integer
        ''' <summary>
        ''' Starts as Color.Empty. GroupBackColorHot defaults to "238, 249, 255", a pale blue whose
        ''' alpha comes out as 255 from ColorConverter.
        ''' </summary>
        Private m_groupBackColorHot As Color
        ''' <summary>
        ''' Starts at 0. GroupBackColorHotOpacity declares 250. If a value like this is passed as
        ''' alpha to Color.FromArgb, it must lie in 0–255, or that call throws ArgumentException.
        ''' </summary>
        Private m_groupBackColorHotOpacity As Integer
        ''' <summary>
        ''' Starts as Color.Empty. GroupSeparatorColor defaults to "225, 226, 234" in the normal
        ''' state.
        ''' </summary>
        Private m_groupSeparatorColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. GroupSeparatorColorHot defaults to a neutral 217 per channel, the
        ''' same default as ColumnBackColorPressed.
        ''' </summary>
        Private m_groupSeparatorColorHot As Color
        ''' <summary>
        ''' Starts as Color.Empty. SelectedItemBackColor defaults to "223, 242, 255", the same
        ''' default as HotItemBackColor.
        ''' </summary>
        Private m_selectedItemBackColor As Color
        ''' <summary>
        ''' Starts at 0. SelectedItemBackColorOpacity declares 255, the top of the 0–255 alpha
        ''' range, which means fully opaque when read as alpha.
        ''' </summary>
        Private m_selectedItemBackColorOpacity As Integer
        ''' <summary>
        ''' Starts as Color.Empty. SelectedItemBorderColor defaults to "132, 206, 255", a stronger
        ''' blue than the 223, 242, 255 selected fill, so by default a selected item's outline
        ''' stands out from its fill.
        ''' </summary>
        Private m_selectedItemBorderColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. HotItemBackColor shares the selected fill's default of 223, 242,
        ''' 255.
        ''' </summary>
        Private m_hotItemBackColor As Color
        ''' <summary>
        ''' Starts at 0. HotItemBackColorOpacity declares 255, the same as the selected and
        ''' non-focused opacities.
        ''' </summary>
        Private m_hotItemBackColorOpacity As Integer
        ''' <summary>
        ''' Starts as Color.Empty. HotItemBorderColor defaults to 223, 242, 255, identical to the
        ''' hot fill, so a hot item shows no distinct outline unless one of the two is changed.
        ''' </summary>
        Private m_hotItemBorderColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. NonFocusedSelectedItemBackColor defaults to a light grey of 246
        ''' per channel instead of the blue used while focused.
        ''' </summary>
        Private m_nonFocusedSelectedItemBackColor As Color
        ''' <summary>
        ''' Starts at 0. NonFocusedSelectedItemBackColorOpacity declares 255, fully opaque when read
        ''' as alpha.
        ''' </summary>
        Private m_nonFocusedSelectedItemBackColorOpacity As Integer
        ''' <summary>
        ''' Starts as Color.Empty. NonFocusedSelectedItemBorderColor defaults to 218 per channel, 28
        ''' darker than the non-focused fill's 246.
        ''' </summary>
        Private m_nonFocusedSelectedItemBorderColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. CheckBoxBorderColor defaults to 166 per channel.
        ''' </summary>
        Private m_checkBoxBorderColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. CheckMarkColor defaults to a near-black 30 per channel.
        ''' </summary>
        Private m_checkMarkColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. DisabledCheckMarkColor defaults to 166 per channel, the same
        ''' default as CheckBoxBorderColor.
        ''' </summary>
        Private m_disabledCheckMarkColor As Color
        ''' <summary>
        ''' A Boolean field starts as False, while ParentTheme declares True. That property carries
        ''' Implements IFlatControl.ParentTheme, so callers holding an IFlatControl reach the same
        ''' property.
        ''' </summary>
        Private m_parentTheme As Boolean

        ''' <summary>
        ''' Gets or sets the forecolor of the Flat LisrView control when disabled.
        ''' </summary>
        ''' <value>
        ''' The disabled forecolor.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The forecolor of the Flat LisrView control when disabled.")>
        <DefaultValue(GetType(Color), "Gray")>
        Public Property DisabledForeColor As Color

        ''' <summary>
        ''' Gets or sets a value indicating whether to draw a border around the Flat ListView control.
        ''' </summary>
        ''' <value>
        ''' <c>true</c> if a border is to be drawn around the control; otherwise, <c>false</c>.
        ''' </value>
        <Category("Appearance")>
        <Description("True to draw a border around the Flat ListView control.")>
        <DefaultValue(True)>
        Public Property DrawBorder As Boolean

        ''' <summary>
        ''' Gets or sets the border color of the Flat LisrView control.
        ''' </summary>
        ''' <value>
        ''' The border color.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The border color of the Flat LisrView control.")>
        <DefaultValue(GetType(Color), "204, 206, 219")>
        Public Property BorderColor As Color

        ''' <summary>
        ''' The column header background color in the Normal state.
        ''' </summary>
        ''' <value>
        ''' The column header background color.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The column header background color in the Normal state.")>
        <DefaultValue(GetType(Color), "251, 251, 251")>
        Public Property ColumnBackColor As Color

        ''' <summary>
        ''' Gets or sets the column header background color when the mouse enters the column header.
        ''' </summary>
        ''' <value>
        ''' The column header background color when the mouse enters the column header.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The column header background color when the mouse enters the column header.")>
        <DefaultValue(GetType(Color), "230, 230, 230")>
        Public Property ColumnBackColorHot As Color

        ''' <summary>
        ''' Gets or sets the column header background color when the column header is clicked.
        ''' </summary>
        ''' <value>
        ''' The column header background color when the column header is clicked.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The column header background color when the column header is clicked.")>
        <DefaultValue(GetType(Color), "217, 217, 217")>
        Public Property ColumnBackColorPressed As Color

        ''' <summary>
        ''' Gets or sets the column header border color.
        ''' </summary>
        ''' <value>
        ''' The column header border color.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The column header border color.")>
        <DefaultValue(GetType(Color), "195, 198, 213")>
        Public Property ColumnBorderColor As Color

        ''' <summary>
        ''' Gets or sets the group separator width.
        ''' </summary>
        ''' <value>
        ''' The group separator width.
        ''' </value>
        <Category("Appearance")>
        <Description("The group separator width.")>
        <DefaultValue(1)>
        Public Property GroupSeparatorWidth As Integer

        ''' <summary>
        ''' Gets or sets the group background color when the mouse enters the group.
        ''' </summary>
        ''' <value>
        ''' The group background color when the mouse enters the group.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The group background color when the mouse enters the group.")>
        <DefaultValue(GetType(Color), "238, 249, 255")>
        Public Property GroupBackColorHot As Color

        ''' <summary>
        ''' Gets or sets the opacity of the group background color when the mouse enters the group.
        ''' </summary>
        ''' <value>
        ''' The group background color opacity when the mouse enters the group.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The opacity of the group background color when the mouse enters the group.")>
        <DefaultValue(250)>
        Public Property GroupBackColorHotOpacity As Integer

        ''' <summary>
        ''' Gets or sets the group separator color in the Normal state.
        ''' </summary>
        ''' <value>
        ''' The group separator color.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The group separator color in the Normal state.")>
        <DefaultValue(GetType(Color), "225, 226, 234")>
        Public Property GroupSeparatorColor As Color

        ''' <summary>
        ''' Gets or sets the group separator color when the group has focus or the mouse enters the group.
        ''' </summary>
        ''' <value>
        ''' The group separator color when the group has focus or the mouse enters the group.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The group separator color when the group has focus or the mouse enters the group.")>
        <DefaultValue(GetType(Color), "217, 217, 217")>
        Public Property GroupSeparatorColorHot As Color

        ''' <summary>
        ''' Gets or sets the item background color when the item is selected.
        ''' </summary>
        ''' <value>
        ''' The item background color when the item is selected.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The item background color when the item is selected.")>
        <DefaultValue(GetType(Color), "223, 242, 255")>
        Public Property SelectedItemBackColor As Color

        ''' <summary>
        ''' Gets or sets the opacity of the item background color when the item is selected.
        ''' </summary>
        ''' <value>
        ''' The item background color opacity when the item is selected.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The opacity of the item background color when the item is selected.")>
        <DefaultValue(255)>
        Public Property SelectedItemBackColorOpacity As Integer

        ''' <summary>
        ''' Gets or sets the item border color when the item is selected.
        ''' </summary>
        ''' <value>
        ''' The item border color when the item is selected.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The item border color when the item is selected.")>
        <DefaultValue(GetType(Color), "132, 206, 255")>
        Public Property SelectedItemBorderColor As Color

        ''' <summary>
        ''' Gets or sets the item background color when the item is hot tracked.
        ''' </summary>
        ''' <value>
        ''' The item background color when the item is hot tracked.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The item background color when the item is hot tracked.")>
        <DefaultValue(GetType(Color), "223, 242, 255")>
        Public Property HotItemBackColor As Color

        ''' <summary>
        ''' Gets or sets the opacity of the item background color when the item is hot tracked.
        ''' </summary>
        ''' <value>
        ''' The item background color opacity when the item is hot tracked.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The opacity of the item background color when the item is hot tracked.")>
        <DefaultValue(255)>
        Public Property HotItemBackColorOpacity As Integer

        ''' <summary>
        ''' Gets or sets the item border color when the item is hot tracked.
        ''' </summary>
        ''' <value>
        ''' The item border color when the item is hot tracked.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The item border color when the item is hot tracked.")>
        <DefaultValue(GetType(Color), "223, 242, 255")>
        Public Property HotItemBorderColor As Color

        ''' <summary>
        ''' Gets or sets the item background color when the item is selected and the control has no focus.
        ''' </summary>
        ''' <value>
        ''' The item background color when the item is selected and the control has no focus.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The item background color when the item is selected and the control has no focus.")>
        <DefaultValue(GetType(Color), "246, 246, 246")>
        Public Property NonFocusedSelectedItemBackColor As Color

        ''' <summary>
        ''' Gets or sets the opacity of the item background color when the item is selected and the control has no focus.
        ''' </summary>
        ''' <value>
        ''' The item background color opacity when the item is selected and the control has no focus.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The opacity of the item background color when the item is selected and the control has no focus.")>
        <DefaultValue(255)>
        Public Property NonFocusedSelectedItemBackColorOpacity As Integer

        ''' <summary>
        ''' Gets or sets the item border color when the item is selected and the control has no focus.
        ''' </summary>
        ''' <value>
        ''' The item border color when the item is selected and the control has no focus.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The item border color when the item is selected and the control has no focus.")>
        <DefaultValue(GetType(Color), "218, 218, 218")>
        Public Property NonFocusedSelectedItemBorderColor As Color

        ''' <summary>
        ''' Gets or sets the item checkbox border color.
        ''' </summary>
        ''' <value>
        ''' The item checkbox border color.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The item checkbox border color.")>
        <DefaultValue(GetType(Color), "166, 166, 166")>
        Public Property CheckBoxBorderColor As Color

        ''' <summary>
        ''' Gets or sets the checkbox mark color.
        ''' </summary>
        ''' <value>
        ''' The checkbox mark color.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The checkbox mark color.")>
        <DefaultValue(GetType(Color), "30, 30, 30")>
        Public Property CheckMarkColor As Color

        ''' <summary>
        ''' Gets or sets the checkbox mark color when the Flat ListView control is disabled.
        ''' </summary>
        ''' <value>
        ''' The checkbox mark color when the Flat ListView control is disabled.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The checkbox mark color when the Flat ListView control is disabled.")>
        <DefaultValue(GetType(Color), "166, 166, 166")>
        Public Property DisabledCheckMarkColor As Color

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
