' Design-time behaviour named by the controls' Designer attributes: the stock WinForms designers,
' with a parent designer for the panels that hold other controls.
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

Namespace Controls

    ''' <summary>
    ''' Adds no members, so the control gets the stock ControlDesigner behaviour: it can be
    ''' selected, moved and resized on a form, but controls dragged onto it are not parented to it.
    ''' The same holds for each ControlDesigner subclass below.
    ''' </summary>
    Friend Class FlatButtonDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatCheckBoxDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatLabelDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatMaskedTextBoxDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatProgressBarDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatProgressSpinnerDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatRadioButtonDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatToggleSwitchDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatToolStripButtonDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatTrackerDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FormControlButtonDesigner
        Inherits ControlDesigner
    End Class

    Friend Class FlatListViewDesigner
        Inherits ControlDesigner
    End Class

    ''' <summary>
    ''' FlatPanel names this designer in its Designer attribute; ParentControlDesigner lets the form
    ''' designer drop child controls into the panel and keep them there, which a plain
    ''' ControlDesigner would not.
    ''' </summary>
    Friend Class FlatPanelDesigner
        Inherits ParentControlDesigner
    End Class

    ''' <summary>
    ''' Also derives from ParentControlDesigner, so the control it serves can hold child controls at
    ''' design time.
    ''' </summary>
    Friend Class FlatToolStripDesigner
        Inherits ParentControlDesigner
    End Class

    ''' <summary>
    ''' ComponentDesigner gives no control-surface behaviour such as resizing or hosting child
    ''' controls.
    ''' </summary>
    Friend Class FlatToolTipDesigner
        Inherits ComponentDesigner
    End Class

End Namespace
