' Declares two partial label controls, FlatLabel (a Label) and FlatLinkLabel (a LinkLabel), and
' both implement IFlatControl through a ParentTheme flag. Each public property reads and writes a
' private backing field. The color setters of FlatLabel store the new value and call Invalidate
' only when it differs from the stored one, so a repaint is queued only when the look changes. The
' ParentTheme setters store the flag without a check and without repainting. The DefaultValue
' attributes never assign the fields; the designer uses them to decide whether to serialize a
' property and what Reset restores.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Imaging
Imports System.Drawing.Design

Namespace Controls

    <Designer(GetType(FlatLabelDesigner))>
    <ToolboxBitmap(GetType(Label))>
    Partial Public Class FlatLabel : Inherits Label : Implements IFlatControl

#Region " Variables and Properties "

#Region " Public Variables "

        ''' <summary>
        ''' Get or sets the control UI mode.
        ''' </summary>
        Private uiModeValue As ControlUIMode

#End Region

#Region " Private Variables "

        ''' <summary>
        ''' The normal state border color.
        ''' </summary>
        Private borderColorValue As Color

        ''' <summary>
        ''' The disabled state forecolor.
        ''' </summary>
        Private disabledForeColorValue As Color

        ''' <summary>
        ''' The disabled state border color.
        ''' </summary>
        Private disabledBorderColorValue As Color

        ''' <summary>
        ''' True to allow the control to inherit the parent control theme.
        ''' </summary>
        Private parentThemeValue As Boolean

#End Region

#Region " Public Properties "

        ''' <summary>
        ''' The border color of the Flat Label control.
        ''' </summary>
        <Category("Appearance")>
        <Description("The border color of the Flat Label control.")>
        <DefaultValue(GetType(Color), "204, 206, 219")>
        <Localizable(True)>
        Public Property BorderColor As Color

            Get
                Return borderColorValue
            End Get

            Set(ByVal value As Color)

                ' Color equality compares the ARGB value and also whether the color is a named
                ' one. So Color.Gray and Color.FromArgb(128, 128, 128) count as different, and
                ' swapping one for the other still stores the value and repaints.
                If (value <> borderColorValue) Then

                    borderColorValue = value
                    ' Invalidate only marks the control for repainting, so the new border color
                    ' appears on the next paint pass and not inside this setter.
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' The Flat Label control forecolor when the control is disabled.
        ''' </summary>
        <Category("Appearance")>
        <Description("The Flat Label control forecolor when the control is disabled.")>
        <DefaultValue(GetType(Color), "179, 179, 179")>
        <Localizable(True)>
        Public Property DisabledForeColor As Color

            Get
                Return disabledForeColorValue
            End Get

            Set(ByVal value As Color)

                ' The DefaultValue string 179, 179, 179 converts to Color.FromArgb(179, 179, 179).
                ' Assigning that color while it is already stored skips Invalidate, and the
                ' designer then treats the property as default and writes no code for it.
                If (value <> disabledForeColorValue) Then

                    disabledForeColorValue = value
                    Invalidate()

                End If

            End Set

        End Property

        ''' <summary>
        ''' True to allow the control to inherit the parent control theme.
        ''' </summary>
        <Category("Appearance")>
        <Description("True to allow the control to inherit the parent control theme.")>
        <DefaultValue(True)>
        Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

            Get
                Return parentThemeValue
            End Get

            Set(ByVal value As Boolean)
                ' The flag is stored without Invalidate, so turning ParentTheme on or off for a
                ' visible label does not redraw it by itself.
                parentThemeValue = value
            End Set

        End Property

#End Region

#End Region

    End Class
    ''' <summary>
    ''' Represents a Windows label control that can display hyperlinks.
    ''' </summary>
    <ToolboxBitmap(GetType(LinkLabel))>
    Partial Public Class FlatLinkLabel : Inherits LinkLabel : Implements IFlatControl

#Region " Variables and Properties "

#Region " Public Variables "

        ''' <summary>
        ''' Get or sets the control UI mode.
        ''' </summary>
        Dim uiModeValue As ControlUIMode

#End Region

#Region " Private Variables "

        ''' <summary>
        ''' The unvisited link color.
        ''' </summary>
        Dim linkColorValue As Color

        ''' <summary>
        ''' True to allow the control to inherit the parent control theme.
        ''' </summary>
        Dim parentThemeValue As Boolean

#End Region

#Region " Public Properties "

        ''' <summary>
        ''' True to allow the control to inherit the parent control theme.
        ''' </summary>
        <Category("Appearance")>
        <Description("True to allow the control to inherit the parent control theme.")>
        <DefaultValue(True)>
        Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

            Get
                Return parentThemeValue
            End Get

            Set(ByVal value As Boolean)
                ' The flag is stored without a change check or a repaint, the same as
                ' FlatLabel.ParentTheme.
                parentThemeValue = value
            End Set

        End Property

#End Region

#End Region

    End Class
End Namespace
