' The UIMode and AccentColor members that IFlatControl asks of each flat control. Each stores its
' value in the control's own field and queues a repaint; FlatImageButton, FlatToolStrip and
' FlatToolStripButton override them.
Namespace Controls

    Partial Public Class FlatButton
        ''' <summary>
        ''' FlatButton keeps its accent only in this field, which starts as Color.Empty, so
        ''' AccentColor returns Color.Empty until something sets it.
        ''' </summary>
        Private _themeAccentColor As Color
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                ' UIMode reads and writes ThemeMode itself, so a value put into ThemeMode directly
                ' is what UIMode returns, and the reverse.
                Return ThemeMode
            End Get
            Set(value As ControlUIMode)
                ThemeMode = value
                ' Invalidate only queues a paint of the whole client area. ThemeManager sets
                ' UIMode and then AccentColor back to back, and both new values land in the same
                ' later paint.
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _themeAccentColor
            End Get
            Set(value As Color)
                ' No check is made: any Color, Color.Empty included, is stored, and setting the
                ' value already held still queues a repaint.
                _themeAccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatCheckBox
        ''' <summary>
        ''' FlatCheckBox follows the FlatButton pattern: the mode is in ThemeMode and the accent in
        ''' this field, which holds Color.Empty until first set.
        ''' </summary>
        Private _themeAccentColor As Color
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return ThemeMode
            End Get
            Set(value As ControlUIMode)
                ThemeMode = value
                ' Invalidate without arguments leaves child controls alone; ThemeManager's walk
                ' over the Controls tree reaches each child with its own set call.
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _themeAccentColor
            End Get
            Set(value As Color)
                _themeAccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatComboBox
        ''' <summary>
        ''' FlatComboBox has the same layout as FlatButton and FlatCheckBox: ThemeMode for the mode,
        ''' and its own accent field starting as Color.Empty.
        ''' </summary>
        Private _themeAccentColor As Color
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return ThemeMode
            End Get
            Set(value As ControlUIMode)
                ThemeMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _themeAccentColor
            End Get
            Set(value As Color)
                ' Before the control has a window handle, Invalidate does nothing, and the first
                ' paint reads the stored value anyway, so a value set before the form is shown
                ' still appears in its first paint.
                _themeAccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatLabel
        ''' <summary>
        ''' FlatLabel keeps its mode in uiModeValue instead of ThemeMode; its accent field still
        ''' starts as Color.Empty.
        ''' </summary>
        Private _themeAccentColor As Color
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return uiModeValue
            End Get
            Set(value As ControlUIMode)
                uiModeValue = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _themeAccentColor
            End Get
            Set(value As Color)
                _themeAccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatLinkLabel
        ''' <summary>
        ''' FlatLinkLabel has no separate accent field: AccentColor reads and writes linkColorValue.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return uiModeValue
            End Get
            Set(value As ControlUIMode)
                uiModeValue = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return linkColorValue
            End Get
            Set(value As Color)
                ' Setting the accent therefore replaces the link colour, and reading AccentColor
                ' returns whatever link colour linkColorValue holds at that moment.
                linkColorValue = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatListBox
        ''' <summary>
        ''' _uimode and _accentcolor back the two members; nothing converts or checks them, so the
        ''' stored values are exactly those passed in.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _uimode
            End Get
            Set(value As ControlUIMode)
                _uimode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _accentcolor
            End Get
            Set(value As Color)
                _accentcolor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatMaskedTextBox
        ''' <summary>
        ''' m_UIMode and m_AccentColor back the two members. An override of either setter that skips
        ''' MyBase leaves these fields and the repaint untouched, and the getter here then returns
        ''' the old value.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return m_UIMode
            End Get
            Set(value As ControlUIMode)
                m_UIMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return m_AccentColor
            End Get
            Set(value As Color)
                m_AccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatNumericUpDown
        ''' <summary>
        ''' FlatNumericUpDown uses the same fields as FlatListBox, _uimode and _accentcolor, and
        ''' queues a repaint on every set.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _uimode
            End Get
            Set(value As ControlUIMode)
                _uimode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _accentcolor
            End Get
            Set(value As Color)
                _accentcolor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatProgressBar
        ''' <summary>
        ''' _UIMode and _AccentColor back the two members. As elsewhere, a value is stored as given,
        ''' and the paint comes later from the message loop.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _UIMode
            End Get
            Set(value As ControlUIMode)
                _UIMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _AccentColor
            End Get
            Set(value As Color)
                _AccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatProgressSpinner
        ''' <summary>
        ''' _uimode and _accentcolor back the two members; each set repaints the whole spinner once
        ''' the message loop reaches the paint.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _uimode
            End Get
            Set(value As ControlUIMode)
                _uimode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _accentcolor
            End Get
            Set(value As Color)
                _accentcolor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatRadioButton
        ''' <summary>
        ''' uiModeValue and accentColorValue back the two members; FlatToggleSwitch and
        ''' FlatVerticalTabControl below use the same field names.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return uiModeValue
            End Get
            Set(value As ControlUIMode)
                uiModeValue = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return accentColorValue
            End Get
            Set(value As Color)
                accentColorValue = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatTabControl
        ''' <summary>
        ''' m_UIMode and m_AccentColor back the two members. Invalidate repaints the tab control
        ''' itself; its pages and their controls get the mode and accent through ThemeManager's walk
        ''' over Controls, not from here.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return m_UIMode
            End Get
            Set(value As ControlUIMode)
                m_UIMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return m_AccentColor
            End Get
            Set(value As Color)
                m_AccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatTextBox
        ''' <summary>
        ''' _UIMode and _AccentColor back the two members, as in FlatProgressBar.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _UIMode
            End Get
            Set(value As ControlUIMode)
                _UIMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _AccentColor
            End Get
            Set(value As Color)
                _AccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatToggleSwitch
        ''' <summary>
        ''' uiModeValue and accentColorValue back the two members, as in FlatRadioButton.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return uiModeValue
            End Get
            Set(value As ControlUIMode)
                uiModeValue = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return accentColorValue
            End Get
            Set(value As Color)
                accentColorValue = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatToolTip
        ''' <summary>
        ''' Unlike every other class here, FlatToolTip's setters queue no repaint; they only store
        ''' m_UIMode and m_AccentColor, which the getters return.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return m_UIMode
            End Get
            Set(value As ControlUIMode)
                m_UIMode = value
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return m_AccentColor
            End Get
            Set(value As Color)
                m_AccentColor = value
            End Set
        End Property
    End Class

    Partial Public Class FlatTracker
        ''' <summary>
        ''' m_UIMode and m_AccentColor back the two members, the same names used by
        ''' FlatMaskedTextBox, FlatTabControl, FlatToolTip and FormControlButton.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return m_UIMode
            End Get
            Set(value As ControlUIMode)
                m_UIMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return m_AccentColor
            End Get
            Set(value As Color)
                m_AccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatTreeView
        ''' <summary>
        ''' _UIMode and _AccentColor back the two members; Invalidate marks the tree's whole client
        ''' area, so every visible node is drawn again.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _UIMode
            End Get
            Set(value As ControlUIMode)
                _UIMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _AccentColor
            End Get
            Set(value As Color)
                _AccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatVerticalTabControl
        ''' <summary>
        ''' uiModeValue and accentColorValue back the two members. As with FlatTabControl, the
        ''' controls on the pages are themed by ThemeManager's walk, not by this setter.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return uiModeValue
            End Get
            Set(value As ControlUIMode)
                uiModeValue = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return accentColorValue
            End Get
            Set(value As Color)
                accentColorValue = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FormControlButton
        ''' <summary>
        ''' m_UIMode and m_AccentColor back the two members, and the button repaints on each set
        ''' like the flat controls.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return m_UIMode
            End Get
            Set(value As ControlUIMode)
                m_UIMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return m_AccentColor
            End Get
            Set(value As Color)
                m_AccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatListView
        ''' <summary>
        ''' The mode lives in _controlMode, the name FlatPanel and FlatPictureBox also use, and the
        ''' accent in m_accentColor, as in FlatPictureBox.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _controlMode
            End Get
            Set(value As ControlUIMode)
                _controlMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return m_accentColor
            End Get
            Set(value As Color)
                m_accentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatPanel
        ''' <summary>
        ''' FlatPanel keeps its mode in _controlMode and its accent in this field, which is
        ''' Color.Empty until first set.
        ''' </summary>
        Private _themeAccentColor As Color
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _controlMode
            End Get
            Set(value As ControlUIMode)
                _controlMode = value
                ' Only the panel's own surface is queued for repainting; ThemeManager's walk sets
                ' each child control separately.
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return _themeAccentColor
            End Get
            Set(value As Color)
                _themeAccentColor = value
                Invalidate()
            End Set
        End Property
    End Class

    Partial Public Class FlatPictureBox
        ''' <summary>
        ''' _controlMode and m_accentColor back the two members, as in FlatListView.
        ''' </summary>
        Public Overridable Property UIMode As ControlUIMode Implements IFlatControl.UIMode
            Get
                Return _controlMode
            End Get
            Set(value As ControlUIMode)
                _controlMode = value
                Invalidate()
            End Set
        End Property
        Public Overridable Property AccentColor As Color Implements IFlatControl.AccentColor
            Get
                Return m_accentColor
            End Get
            Set(value As Color)
                m_accentColor = value
                Invalidate()
            End Set
        End Property
    End Class

End Namespace

''' <summary>
''' Gives a new control the starting values that its DefaultValue attributes name.
''' </summary>
Friend Module FlatDefaults
    ''' <summary>
    ''' A property is reset only when its descriptor says it can be. The reset writes the value
    ''' named by DefaultValue through the property's setter, so setters such as those above run and
    ''' may queue repaints.
    ''' </summary>
    Friend Sub Apply(component As Object)
        For Each prop As System.ComponentModel.PropertyDescriptor In System.ComponentModel.TypeDescriptor.GetProperties(component)
            ' A property whose value already equals its DefaultValue reports that it cannot be
            ' reset, so a second call to Apply changes nothing more.
            If prop.CanResetValue(component) Then prop.ResetValue(component)
        Next
    End Sub
End Module
