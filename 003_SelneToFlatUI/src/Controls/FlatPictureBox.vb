' Declares the state and designer settings of the themed FlatPictureBox over PictureBox, which
' exposes ParentTheme to satisfy IFlatControl; its designer attributes work as FlatListView's do.
Imports System.ComponentModel

Namespace Controls

    <System.Drawing.ToolboxBitmap(GetType(PictureBox))>
    Partial Public Class FlatPictureBox
        Inherits PictureBox

        Implements IFlatControl

        ' Fields
        Private _controlMode As ControlUIMode
        ''' <summary>
        ''' Starts as Color.Empty. Being Private, it can be set only by the picture box's own code.
        ''' </summary>
        Private m_accentColor As Color
        ''' <summary>
        ''' An Image reference, Nothing until assigned. Image implements IDisposable. DefaultImage
        ''' carries no DefaultValue attribute, unlike the colour and number settings here.
        ''' </summary>
        Private m_defaultImage As Image
        ''' <summary>
        ''' Starts as Color.Empty. ImageBackColor declares the named colour White as its designer
        ''' default.
        ''' </summary>
        Private m_imageBackColor As Color
        ''' <summary>
        ''' An Integer field starts at 0. BorderRadius declares 16, much larger than the 1-pixel
        ''' default BorderWidth.
        ''' </summary>
        Private m_borderRadius As Integer
        ''' <summary>
        ''' Starts at 0. BorderWidth declares 1 for the normal state, half of SelectedBorderWidth's
        ''' default of 2.
        ''' </summary>
        Private m_borderWidth As Integer
        ''' <summary>
        ''' Starts as False, matching Selectable's designer default of False.
        ''' </summary>
        Private m_selectable As Boolean
        ''' <summary>
        ''' Starts as False, matching Selected's default. Selected is a separate property from
        ''' Selectable, so each can be set on its own.
        ''' </summary>
        Private m_selected As Boolean
        ''' <summary>
        ''' Starts at 0. SelectedBorderWidth declares 2, so by default the selected frame is one
        ''' pixel thicker than the normal frame.
        ''' </summary>
        Private m_selectedBorderWidth As Integer
        ''' <summary>
        ''' Starts as Color.Empty. SelectedBorderColor defaults to "0, 122, 204", a saturated blue.
        ''' </summary>
        Private m_selectedBorderColor As Color
        ''' <summary>
        ''' Starts at 0. OverlayColorAlpha declares 150; read as alpha out of 255, that is about 59
        ''' percent opaque (150 / 255 ≈ 0.59).
        ''' </summary>
        Private m_overlayColorAlpha As Integer
        ''' <summary>
        ''' Starts as Color.Empty. OverlayColor declares the named colour Black as its designer
        ''' default.
        ''' </summary>
        Private m_overlayColor As Color
        ''' <summary>
        ''' Starts as Color.Empty. The picture box's BorderColor defaults to 217 per channel, unlike
        ''' the panel's and list view's bluish 204, 206, 219.
        ''' </summary>
        Private m_borderColor As Color
        ''' <summary>
        ''' ReadOnly keeps this Pen reference fixed after construction, though its colour and width
        ''' can still change. Pen is IDisposable and holds a GDI+ handle.
        ''' </summary>
        Private ReadOnly _borderPen As Pen
        ''' <summary>
        ''' ReadOnly keeps this SolidBrush reference fixed after construction, though its Color can
        ''' still change. It holds a GDI+ handle.
        ''' </summary>
        Private ReadOnly _backgroundBrush As SolidBrush
        ''' <summary>
        ''' Starts as False, matching DrawOverlay's designer default of False.
        ''' </summary>
        Private m_drawOverlay As Boolean
        ''' <summary>
        ''' Starts as Color.Empty. MouseHoverBorderColor defaults to 223, 242, 255, the same as
        ''' FlatListView's hot item defaults.
        ''' </summary>
        Private m_mouseHoverBorderColor As Color
        ''' <summary>
        ''' Starts as False. ParentTheme declares True and implements IFlatControl.ParentTheme, as
        ''' in the other two controls.
        ''' </summary>
        Private m_parentTheme As Boolean
        ''' <summary>
        ''' Starts as Color.Empty. DisabledBorderColor defaults to 242 per channel, lighter than the
        ''' normal border's 217.
        ''' </summary>
        Private m_disabledBorderColor As Color
        ''' <summary>
        ''' An Image reference, Nothing until assigned. Like DefaultImage and ClearImage,
        ''' SelectImage carries no DefaultValue attribute.
        ''' </summary>
        Private m_selectImage As Image
        ''' <summary>
        ''' An Image reference, Nothing until assigned. It is kept in a separate field from
        ''' SelectImage, so the two can hold different pictures.
        ''' </summary>
        Private m_clearImage As Image
        ''' <summary>
        ''' Starts as False. Being Private and Boolean, it holds only two states and can be changed
        ''' only inside FlatPictureBox.
        ''' </summary>
        Private _leftMouseDown As Boolean

        ''' <summary>
        ''' Occurs when the Flat PictureBox control is cleared.
        ''' </summary>
        ''' <param name="sender">The source of the event.</param>
        ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
        Public Event ImageCleared(sender As Object, e As EventArgs)

        ''' <summary>
        ''' Gets or sets the border radius of the Flat PictureBox control.
        ''' </summary>
        ''' <value>
        ''' The border radius.
        ''' </value>
        <Localizable(True)>
        <Description("The border radius of the Flat PictureBox control.")>
        <DefaultValue(16)>
        <Category("Appearance")>
        Public Property BorderRadius As Integer

        ''' <summary>
        ''' Gets or sets a value indicating whether to allow the Flat PictureBox control to be selected.
        ''' </summary>
        ''' <value>
        ''' <c>true</c> if the Flat PictureBox can be selected; otherwise, <c>false</c>.
        ''' </value>
        <Description("True to allow the Flat PictureBox control to be selected.")>
        <DefaultValue(False)>
        <Category("Behavior")>
        Public Property Selectable As Boolean

        ''' <summary>
        ''' Gets or sets a value indicating whether to paint the Flat PictureBox control with the selection style.
        ''' </summary>
        ''' <value>
        ''' <c>true</c> if the Flat PictureBox control is painted with the selection style; otherwise, <c>false</c>.
        ''' </value>
        <Description("Indicates whether to paint the Flat PictureBox control with the selection style.")>
        <DefaultValue(False)>
        <Category("Behavior")>
        Public Property Selected As Boolean

        ''' <summary>
        ''' Gets or sets the background color of the image in the Flat PictureBox control.
        ''' </summary>
        ''' <value>
        ''' The image background color.
        ''' </value>
        <Localizable(True)>
        <Description("The background color of the image in the Flat PictureBox control.")>
        <DefaultValue(GetType(Color), "White")>
        <Category("Appearance")>
        Public Property ImageBackColor As Color

        ''' <summary>
        ''' Gets or sets the border color of the Flat PictureBox control in the Normal state.
        ''' </summary>
        ''' <value>
        ''' The border color.
        ''' </value>
        <Localizable(True)>
        <Description("The border color of the Flat PictureBox control in the Normal state.")>
        <DefaultValue(GetType(Color), "217, 217, 217")>
        <Category("Appearance")>
        Public Property BorderColor As Color

        ''' <summary>
        ''' Gets or sets the border width of the Flat PictureBox control in the Normal state.
        ''' </summary>
        ''' <value>
        ''' The border width.
        ''' </value>
        <Localizable(True)>
        <Description("The border width of the Flat PictureBox control in the Normal state.")>
        <DefaultValue(1)>
        <Category("Appearance")>
        Public Property BorderWidth As Integer

        ''' <summary>
        ''' Gets or sets the border color of the Flat PictureBox control in the Selected state.
        ''' </summary>
        ''' <value>
        ''' The selected border color.
        ''' </value>
        <Localizable(True)>
        <Description("The border color of the Flat PictureBox control in the Selected state.")>
        <DefaultValue(GetType(Color), "0, 122, 204")>
        <Category("Appearance")>
        Public Property SelectedBorderColor As Color

        ''' <summary>
        ''' Gets or sets the border width of the Flat PictureBox control in the Selected state.
        ''' </summary>
        ''' <value>
        ''' The selected border width.
        ''' </value>
        <Localizable(True)>
        <Description("The border width of the Flat PictureBox control in the Selected state.")>
        <DefaultValue(2)>
        <Category("Appearance")>
        Public Property SelectedBorderWidth As Integer

        ''' <summary>
        ''' Gets or sets the border color of the Flat PictureBox when the mouse enters the control.
        ''' </summary>
        ''' <value>
        ''' The mouse hover border color.
        ''' </value>
        <Localizable(True)>
        <Description("The border color of the Flat PictureBox when the mouse enters the control.")>
        <DefaultValue(GetType(Color), "223, 242, 255")>
        <Category("Appearance")>
        Public Property MouseHoverBorderColor As Color

        ''' <summary>
        ''' Gets or sets the border color of the Flat PictureBox control in the Disabled state.
        ''' </summary>
        ''' <value>
        ''' The disabled border color.
        ''' </value>
        <Localizable(True)>
        <Description("The border color of the Flat PictureBox control in the Disabled state.")>
        <DefaultValue(GetType(Color), "242, 242, 242")>
        <Category("Appearance")>
        Public Property DisabledBorderColor As Color

        ''' <summary>
        ''' Gets or sets the Flat PictureBox default image.
        ''' </summary>
        ''' <value>
        ''' The default image.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The Flat PictureBox default image.")>
        Public Property DefaultImage As Image

        ''' <summary>
        ''' Gets or sets a value indicating whether to draw the Flat PictureBox overlay color and images.
        ''' </summary>
        ''' <value>
        ''' <c>true</c> if the Flat PictureBox overlay is drawn; otherwise, <c>false</c>.
        ''' </value>
        <Description("True to draw the Flat PictureBox overlay color and images.")>
        <DefaultValue(False)>
        <Category("Appearance")>
        Public Property DrawOverlay As Boolean

        ''' <summary>
        ''' Gets or sets the Flat PictureBox overlay color.
        ''' </summary>
        ''' <value>
        ''' The overlay color.
        ''' </value>
        <Localizable(True)>
        <Description("The Flat PictureBox overlay color.")>
        <DefaultValue(GetType(Color), "Black")>
        <Category("Appearance")>
        Public Property OverlayColor As Color

        ''' <summary>
        ''' Gets or sets the Flat PictureBox overlay image used to set the Image property.
        ''' </summary>
        ''' <value>
        ''' The select image.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The Flat PictureBox overlay image used to set the Image property.")>
        Public Property SelectImage As Image

        ''' <summary>
        ''' Gets or sets the Flat PictureBox overlay image used to clear the Image property.
        ''' </summary>
        ''' <value>
        ''' The clear image.
        ''' </value>
        <Localizable(True)>
        <Category("Appearance")>
        <Description("The Flat PictureBox overlay image used to clear the Image property.")>
        Public Property ClearImage As Image

        ''' <summary>
        ''' Gets or sets the Flat PictureBox overlay color transparency.
        ''' </summary>
        ''' <value>
        ''' The overlay color alpha.
        ''' </value>
        <Localizable(True)>
        <Description("The Flat PictureBox overlay color transparency.")>
        <DefaultValue(150)>
        <Category("Appearance")>
        Public Property OverlayColorAlpha As Integer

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
