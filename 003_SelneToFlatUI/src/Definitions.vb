' Defines the theme contract for flat controls (light or dark mode, accent colour, following the
' parent's theme) and enums for tracker refresh speed and scroll bar direction.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Imports System.Windows.Forms.Design

Public Interface IFlatControl
    Property UIMode As ControlUIMode
    Property AccentColor As Color
    Property ParentTheme As Boolean
End Interface

Public Enum ControlUIMode
    ''' <summary>
    ''' Uses -1, outside the 0 and 1 that Light and Dark use.
    ''' </summary>
    NotDefined = -1
    Light = 0
    Dark = 1
End Enum

Namespace Controls
    ''' <summary>
    ''' The values grow as the named speed gets slower.
    ''' </summary>
    Public Enum TrackerUpdateSpeed
        Realtime = 20
        Fast = 120
        Medium = 500
        Slow = 800
    End Enum

    Public Enum ScrollBarOrientation
        Horizontal
        Vertical
    End Enum
End Namespace
