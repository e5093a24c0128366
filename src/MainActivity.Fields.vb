Option Explicit On
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Printing

Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Shared fields hold one value for every MainActivity instance.
    ''' </summary>
    Public Shared currentComPort As New SerialPort()                'Current communication port
    ''' <summary>
    ''' Each name declared with As New gets its own TabPage instance, not a shared one.
    ''' </summary>
    Private CurrentTab, PreviousTab As New TabPage
    Public Shared numOfPumps As Integer = 0                         'Number of pumps currently active
    Public Shared prevUnitsIndex As Integer = 0                     'Previous index for dimension (psi versus kPa)
    Public Shared rawADC As String = ""                             'Raw ADC for calibration
    Public Shared specialController As String = ""
    Public Shared commDelay As Boolean = False
    Public Shared ctrVersionYear As String = ""
    Public Shared ctrVersionMonth As String = ""
    Public Shared alarmFloatsEnabled As Boolean = False

    Public separator As String = ","                                'Character that separates fields
    Public updatingInfo As Boolean = False                          'Updating display information?

    ''' <summary>
    ''' VB bounds are upper indexes, so each of these arrays has 513 slots (0 to 512).
    ''' </summary>
    Public lblUserName(512) As Label                                'Labels for displaying user names
    Public btnPassword(512) As Button                               'Buttons for changing user passwords
    Public radViewAbt(512) As RadioButton                           'About Me View Access Radio Button
    Public radViewRly(512) As RadioButton                           'Relay View Access Radio Button
    Public radCngRly(512) As RadioButton                            'Relay Change Access Radio Button
    Public radViewSet(512) As RadioButton                           'Settings View Access Radio Button
    Public radCngSet(512) As RadioButton                            'Settings Change Access Radio Button
    Public radAdmin(512) As RadioButton                             'Admin Radio Button
    Public radioGroup(512) As TableLayoutPanel                      'Radio Buttons Group
    Public btnDeleteUser(512) As Button                             'Button for deleting a user
    Public newUserPass(512) As String                               'New network strings from server
    Public ControllerName(512) As Label                             'All dynamically created labels and buttons for the Controller table
    Public ControllerLoc(512) As Label
    Public ControllerPass(512) As Label
    Public ControllerCreated(512) As Label
    Public DeleteController(512) As Button
    ''' <summary>
    ''' Holds 6 strings, indexes 0 to 5.
    ''' </summary>
    Public newControllers(5) As String                              'New network strings from server
    Public ControllerTableControls As Integer = 0                   'Total number of Controller table controls
    Public saveUsers As Boolean = False
    Public saveControllers As Boolean = False

    ''' <summary>
    ''' Ends in a backslash, so file names can be appended directly.
    ''' </summary>
    Public currentPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\"
    Public controllerFile As String = "\..\controller.db"           'Path to controller file (must be found from executable directory)
    Public logFile As String = "calrera430Log"                          'Path to system log file
    Public setFile As String = "calrera430Settings"                     'Path to settings file (configurable by client)
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this timer's Tick.
    ''' </summary>
    Public WithEvents refreshTimer As New System.Windows.Forms.Timer()  'Used for refreshing
    Public simulationMode As Boolean = False
    Public totalLogs As Integer = 0                                 'Total number of logs
    ''' <summary>
    ''' Bounds are upper indexes, so this holds 128 logs (0 to 127) with 8 fields each (0 to 7).
    ''' </summary>
    Public alarmLogs(127, 7) As String                              'Alarm logs (set to maximum of 128 for now)
    ''' <summary>
    ''' Holds 15 settings rows (0 to 14) with 10 fields each, enough for the E1218 cycle limits row.
    ''' </summary>
    Public settings(14, 9) As String                                'General settings for Model 430 (most of them have dropdown selections)
    ''' <summary>
    ''' Index 0 is January, so a month number from 1 to 12 needs 1 subtracted before lookup.
    ''' </summary>
    Dim monthStr() As String = {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
    Public contAuth As Boolean = False                              'Is controller authenticated?

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
