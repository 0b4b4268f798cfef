' Holds the settings of a scrolling value graph. These are the current value, its bounds, an upper
' and a lower threshold with a colour for each band and for the normal band, grid options, line
' width and an update speed. Every property is Friend and is a plain store-and-return pair with no
' validation and no repaint. Values such as Minimum above Maximum, or LowerRange above UpperRange,
' are therefore kept as given. The sample list, _SyncRoot, history length and graph pen are
' ReadOnly, sitting beside a Thread field and a running flag.
Imports System.ComponentModel
Imports System.Threading
Imports SelneTo.FlatUI.Controls

''' <summary>
''' Friend and NotInheritable, so the class can be used only inside this assembly and cannot be
''' subclassed.
''' </summary>
Friend NotInheritable Class TrackerControl
    Inherits Control

#Region " Fields "

    Private _Value As Integer
    ''' <summary>
    ''' ReadOnly fixes the list reference, not its contents; samples can still be added and removed.
    ''' </summary>
    Private ReadOnly _Values As List(Of Integer)
    Private ReadOnly _SyncRoot As Object
    Private ReadOnly _HistoryLength As Integer
    Private _Minimum As Integer
    Private _Maximum As Integer
    Private _UpperRange As Integer
    Private _LowerRange As Integer
    ''' <summary>
    ''' A plain field with no synchronisation of its own; it is assigned only outside these property
    ''' accessors.
    ''' </summary>
    Private _UpdateThread As Thread
    Private _DrawGrid As Boolean
    Private _UpperRangeColor As Color
    Private _NormalRangeColor As Color
    Private _LowerRangeColor As Color
    Private _GridSize As Integer
    Private _GridWidth As Integer
    Private _GridColor As Color
    Private _GraphWidth As Integer
    Private _IsRunning As Boolean
    Private Const SAMPLE_SPACING As Integer = 15
    Private ReadOnly _GraphPen As Pen
    Private _UpdateSpeed As TrackerUpdateSpeed

#End Region

#Region " Properties "

    ''' <summary>
    ''' Gets or sets the current value of the Tracker control.
    ''' </summary>
    <Category("Appearance")>
    <DefaultValue(0)>
    <Description("The current value of the Tracker control.")>
    Friend Property Value As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            ' No clamping: with Maximum 100, setting 150 stores 150.
            _Value = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the minimum value of the Tracker control.
    ''' </summary>
    <Category("Appearance")>
    <DefaultValue(0)>
    <Description("The minimum value of the Tracker control.")>
    Friend Property Minimum As Integer
        Get
            Return _Minimum
        End Get
        Set(ByVal value As Integer)
            ' Minimum is not compared with Maximum, so it may be set above it.
            _Minimum = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the maximum value of the Tracker control.
    ''' </summary>
    <Category("Appearance")>
    <DefaultValue(100)>
    <Description("The maximum value of the Tracker control.")>
    Friend Property Maximum As Integer
        Get
            Return _Maximum
        End Get
        Set(ByVal value As Integer)
            _Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Tracker update speed.
    ''' </summary>
    <Category("Appearance")>
    <DefaultValue(120)>
    <Description("The Tracker update speed.")>
    Friend Property UpdateSpeed As TrackerUpdateSpeed
        Get
            Return _UpdateSpeed
        End Get
        Set(ByVal value As TrackerUpdateSpeed)
            ' The DefaultValue of 120 is an integer given for an enum-typed property; the designer
            ' compares the stored value against it.
            _UpdateSpeed = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets whether to draw the Tracker grid.
    ''' </summary>
    <Category("Appearance")>
    <Description("True to draw the Tracker grid.")>
    <DefaultValue(True)>
    Friend Property DrawGrid As Boolean
        Get
            Return _DrawGrid
        End Get
        Set(ByVal value As Boolean)
            _DrawGrid = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Tracker grid size.
    ''' </summary>
    <Category("Appearance")>
    <DefaultValue(20)>
    <Description("The Tracker grid size.")>
    Friend Property GridSize As Integer
        Get
            Return _GridSize
        End Get
        Set(ByVal value As Integer)
            ' Any integer is stored, including 0 or a negative size.
            _GridSize = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Tracker grid color.
    ''' </summary>
    <Category("Appearance")>
    <Localizable(True)>
    <Description("The Tracker grid color.")>
    <DefaultValue(GetType(Color), "225, 226, 234")>
    Friend Property GridColor As Color
        Get
            Return _GridColor
        End Get
        Set(ByVal value As Color)
            _GridColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Tracker grid width.
    ''' </summary>
    <Category("Appearance")>
    <Description("The Tracker grid width.")>
    <DefaultValue(1)>
    Friend Property GridWidth As Integer
        Get
            Return _GridWidth
        End Get
        Set(ByVal value As Integer)
            ' Stored unchanged; 0 or a negative width is accepted here.
            _GridWidth = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the upper range of the Tracker control.
    ''' </summary>
    <Category("Appearance")>
    <DefaultValue(85)>
    <Description("The upper range of the Tracker control.")>
    Friend Property UpperRange As Integer
        Get
            Return _UpperRange
        End Get
        Set(ByVal value As Integer)
            ' No check keeps UpperRange above LowerRange or within Minimum and Maximum; the
            ' defaults are 85 and 25.
            _UpperRange = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the lower range of the Tracker control.
    ''' </summary>
    <Category("Appearance")>
    <DefaultValue(25)>
    <Description("The lower range of the Tracker control.")>
    Friend Property LowerRange As Integer
        Get
            Return _LowerRange
        End Get
        Set(ByVal value As Integer)
            ' Stored as given; see UpperRange.
            _LowerRange = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the graph color when the value is within the Tracker upper range.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The graph color when the value is within the Tracker upper range.")>
    <DefaultValue(GetType(Color), "192, 57, 43")>
    Friend Property UpperRangeColor As Color
        Get
            Return _UpperRangeColor
        End Get
        Set(ByVal value As Color)
            ' Stored only. Its default of 192, 57, 43 is the one band default that differs from
            ' the others.
            _UpperRangeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the graph color when the value is within the Tracker normal range.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The graph color when the value is within the Tracker normal range.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Friend Property NormalRangeColor As Color
        Get
            Return _NormalRangeColor
        End Get
        Set(ByVal value As Color)
            _NormalRangeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the graph color when the value is within the Tracker lower range.
    ''' </summary>
    <Localizable(True)>
    <Category("Appearance")>
    <Description("The graph color when the value is within the Tracker lower range.")>
    <DefaultValue(GetType(Color), "0, 122, 204")>
    Friend Property LowerRangeColor As Color
        Get
            Return _LowerRangeColor
        End Get
        Set(ByVal value As Color)
            ' Its default equals NormalRangeColor's 0, 122, 204, so by default only the upper band
            ' has its own colour.
            _LowerRangeColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the Tracker graph width.
    ''' </summary>
    <Category("Appearance")>
    <Description("The Tracker graph width.")>
    <DefaultValue(1)>
    Friend Property GraphWidth As Integer
        Get
            Return _GraphWidth
        End Get
        Set(ByVal value As Integer)
            ' Stored unchanged. Setting it does not touch _GraphPen, which is ReadOnly.
            _GraphWidth = value
        End Set
    End Property

#End Region

End Class
