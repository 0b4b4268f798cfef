' Defines a UserControl that holds a TrackerControl and exposes settings for a live value graph:
' value, minimum and maximum, the grid, and graph colours for the upper, normal and lower ranges.
' It also declares a ValueChanged event. DefaultProperty and DefaultEvent make the designer select
' Value first in the Properties window and create a ValueChanged handler on double-click. The
' Designer attribute routes design-time behaviour to FlatTrackerDesigner.
Imports System.ComponentModel

Namespace Controls
<Designer(GetType(FlatTrackerDesigner)),
ToolboxBitmap(GetType(PerformanceCounter)),
DefaultProperty("Value"),
DefaultEvent("ValueChanged")>
Partial Public Class FlatTracker
	Inherits UserControl
	Implements IFlatControl

#Region "Variables"

	'Flat UI Context
	Private m_UIMode As ControlUIMode
	Private m_AccentColor As Color
	Private m_GraphColor As Color

	'Main Variables
	Private ReadOnly m_Tracker As TrackerControl
	Private m_ParentTheme As Boolean

#End Region

#Region "Properties"

	''' <summary>
	''' Declared with its own sender and EventArgs parameters rather than as EventHandler, so
	''' handlers must take the same two parameters. RaiseEvent with no subscribers does nothing.
	''' </summary>
	Public Event ValueChanged(sender As Object, e As EventArgs)

#Region "Semi Standard Properties"

	<Category("Appearance"),
	 DefaultValue(0),
	 Description("The current value of the Tracker control.")>
	Public Property Value As Integer 'Current Tracker Value

	''' <summary>
	''' The defaults give a span of 0 to 100, with Value starting at 0, the lower end.
	''' </summary>
	<Category("Appearance"),
	 DefaultValue(0),
	 Description("The minimum value of the Tracker control.")>
	Public Property MinimumValue As Integer 'Minimum Tracker Value

	<Category("Appearance"),
	 DefaultValue(100),
	 Description("The maximum value of the Tracker control.")>
	Public Property MaximumValue As Integer 'Maximum Tracker Value

	<Localizable(True),
	 Category("Appearance"),
	 Description("The border color of the Tracker control."),
	 DefaultValue(GetType(Color), "204, 206, 219")>
	Public Property BorderColor As Color 'Tracker Border Color

	<Category("Appearance"),
	 DefaultValue(120),
	 Description("The Tracker update speed.")>
	Public Property TrackerSpeed As TrackerUpdateSpeed 'Tracker Update Speed

	<Category("Appearance"),
	 Description("True to draw the Tracker grid."),
	 DefaultValue(True)>
	Public Property DrawGrid As Boolean 'True To Draw Grid

	<Category("Appearance"),
	 DefaultValue(20),
	 Description("The Tracker grid size.")>
	Public Property GridSize As Integer 'Tracker Grid Size

	<Localizable(True),
	 Category("Appearance"),
	 Description("The Tracker grid color."),
	 DefaultValue(GetType(Color), "225, 226, 234")>
	Public Property GridColor As Color 'Tracker Grid Color

	<Category("Appearance"),
	 Description("The Tracker grid width."),
	 DefaultValue(1)>
	Public Property GridWidth As Integer 'Tracker Grid Width

	''' <summary>
	''' With the defaults, the upper mark 85 and the lower mark 25 both lie inside the 0 to 100
	''' span. The three graph colour properties below are each described for one of the ranges these
	''' marks name.
	''' </summary>
	<Category("Appearance"),
	 DefaultValue(85),
	 Description("The upper range of the Tracker control.")>
	Public Property UpperRange As Integer 'Upper Tracker Range

	<Category("Appearance"),
	 DefaultValue(25),
	 Description("The lower range of the Tracker control.")>
	Public Property LowerRange As Integer 'Lower Tracker Range

	<Localizable(True),
	 Category("Appearance"),
	 Description("The graph color when the value is within the Tracker upper range."),
	 DefaultValue(GetType(Color), "192, 57, 43")>
	Public Property UpperRangeGraphColor As Color 'Graph Upper Range Color

	<Localizable(True),
	 Category("Appearance"),
	 Description("The graph color when the value is within the Tracker normal range."),
	 DefaultValue(GetType(Color), "0, 122, 204")>
	Public Property NormalRangeGraphColor As Color 'Graph Normal Range Color

	''' <summary>
	''' This defaults to the same 0, 122, 204 as NormalRangeGraphColor, so with defaults only the
	''' upper range colour, 192, 57, 43, stands apart.
	''' </summary>
	<Localizable(True),
	 Category("Appearance"),
	 Description("The graph color when the value is within the Tracker lower range."),
	 DefaultValue(GetType(Color), "0, 122, 204")>
	Public Property LowerRangeGraphColor As Color 'Graph Lower Range Color

	''' <summary>
	''' GraphWidth and GridWidth are plain Integers. The graph line defaults to 2, twice the grid
	''' line's default of 1.
	''' </summary>
	<Category("Appearance"),
	 Description("The Tracker graph width."),
	 DefaultValue(2)>
	Public Property GraphWidth As Integer 'Tracker Graph Width

	<Category("Appearance"),
	 Description("True to allow the control to inherit the parent control theme."),
	 DefaultValue(True)>
	Public Property ParentTheme As Boolean Implements IFlatControl.ParentTheme

#End Region

#End Region

End Class
End Namespace
