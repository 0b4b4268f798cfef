' A FlatPanel that acts as a toolbar, owning an observable collection of FlatToolStripButton items
' and a tooltip component. A switch controls whether item tooltips are shown.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Security.Permissions
Imports System.Windows.Forms.Design

Namespace Controls

    <Designer(GetType(FlatToolStripDesigner))>
    <DefaultProperty("Items")>
    <ToolboxBitmap(GetType(ToolStrip))>
    Public Class FlatToolStrip
        Inherits FlatPanel

#Region " Variables "

        Private _items As ObservableCollection(Of FlatToolStripButton)
        Private ReadOnly itemToolTip As FlatToolTip
        Private showtooltiptxt As Boolean

#End Region

#Region " Properties "

        ''' <summary>
        ''' With Content visibility, the designer serializes the items inside the collection as add
        ''' calls rather than assigning the property. That is what lets a read-only property keep
        ''' designer items. MergableProperty(False) hides Items when several components are selected
        ''' together.
        ''' </summary>
        <MergableProperty(False)>
        <Category("Data")>
        <Description("FlatToolStripButton items that are added to the Flat ToolStrip.")>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Items As ObservableCollection(Of FlatToolStripButton)
            Get
                ' Returns the same collection instance each time. Callers add or remove buttons on
                ' it, and each change raises CollectionChanged.
                Return _items
            End Get
        End Property

        <Category("Behavior")>
        <Description("Specifies whether to display items tooltip.")>
        <DefaultValue(True)>
        Public Property ShowItemToolTip As Boolean
            Get
                Return showtooltiptxt
            End Get
            Set(value As Boolean)
                showtooltiptxt = value
            End Set
        End Property

        ''' <summary>
        ''' AccentColor and UIMode forward to FlatPanel unchanged. Values set on the strip behave as
        ''' they would on the panel.
        ''' </summary>
        Public Overrides Property AccentColor As Color
            Get
                Return MyBase.AccentColor
            End Get
            Set
                MyBase.AccentColor = Value
            End Set
        End Property

        Public Overrides Property UIMode As ControlUIMode
            Get
                Return MyBase.UIMode
            End Get
            Set
                MyBase.UIMode = Value
            End Set
        End Property

#End Region

    End Class
End Namespace
