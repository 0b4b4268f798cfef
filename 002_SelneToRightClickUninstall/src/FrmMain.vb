' Holds the state a main form keeps for its background work: a worker, a completion flag and retry
' counters for update checks and analytics sends, three status images, and fixed interval,
' retry-limit and analytics identifier constants.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Net.Http
Imports System.Security.AccessControl
Imports System.Security.Principal

Imports Microsoft.Win32
Imports Microsoft.Win32.TaskScheduler

Imports SelneTo.FlatUI
Imports SelneTo.FlatUI.Theme

Friend Class FrmMain
    Implements IMainForm

#Region "Fields"
    ''' <summary>
    ''' Declared with upper bound 0, so this array holds exactly one Char.
    ''' </summary>
    Private Shared ReadOnly separatorPipe(0) As Char
    Private _bwTasks As BackgroundWorker

#Region "Background Checks"
    Private _isUpdatesCheckCompleted As Boolean
    Private _updatesCheckRetries As Integer

    Private _analyticsSendRetries As Integer
#End Region

#Region "Images"
    Private ReadOnly _imgAlert As Image
    Private ReadOnly _imgChecked As Image
    Private ReadOnly _imgProgress As Image
#End Region

#End Region

#Region "Properties"
    ''' <summary>
    ''' Shared rather than per-instance, so every FrmMain sees the same flag.
    ''' </summary>
    Private Shared Property AnalyticsEventSent As Boolean
#End Region

#Region "Constants"
    Private Const BACKGROUND_TASK_INTERVAL As Integer = 5000
    Private Const BACKGROUND_TASK_MAX_RETRIES As Integer = 5
    Private Const ANALYTICS_API_SECRET As String = "<ANALYTICS_API_SECRET>"
    Private Const ANALYTICS_MEASUREMENT_ID As String = "<ANALYTICS_MEASUREMENT_ID>"
#End Region

End Class
