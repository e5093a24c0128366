' Holds the declaration side of a Windows Forms main window. It declares the menu strip, tool
' strip and status strip items, a log tab with a text box and two buttons, and a relay tab with
' per-pump minute and second text boxes and three combo boxes. Alongside the controls it keeps
' state that any other code or thread can read and write: a background update thread with a
' ManualResetEvent tied to stopping it, two public Boolean connection flags, and a child-form
' counter. Because the class is Partial, every declaration of it shares these same fields.
Imports System
Imports System.IO
Imports System.IO.Directory
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainActivity
    Inherits System.Windows.Forms.Form


    '******************************************************************************
    '*  Form Controls **************************************************************
    '******************************************************************************
#Region "Form Controls"
    ''' <summary>
    ''' Container for non-visual components. Like every reference field here it starts as Nothing
    ''' until something assigns it, so any code that disposes through it has to test for Nothing
    ''' first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Every control field is declared WithEvents, so any method with a Handles clause naming it is
    ''' attached to whichever object the field currently holds. Assigning a new control moves those
    ''' handlers to it, and while the field is Nothing no such handler can run.
    ''' </summary>
    Friend WithEvents ContentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As ToolStripButton
    Friend WithEvents ToolTip As ToolTip
    ''' <summary>
    ''' Status labels such as this one and FirmwareLabelStat only display text. Their Text belongs
    ''' to the UI thread, so an update made from updateThread has to be sent through Invoke rather
    ''' than set directly.
    ''' </summary>
    Friend WithEvents ComPortStatusLbl As ToolStripStatusLabel
    Friend WithEvents StatusStrip As StatusStrip
    Friend WithEvents NewToolStripButton As ToolStripButton
    Friend WithEvents ToolStrip As ToolStrip
    Friend WithEvents OpenToolStripButton As ToolStripButton
    Friend WithEvents SaveToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' MenuStrip and ToolStrip hold parallel entries, for example NewToolStripMenuItem and
    ''' NewToolStripButton, or ConnectToolStripMenuItem and ConnectToolStripButton. Each item is a
    ''' separate object with its own Click event.
    ''' </summary>
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents EditMenu As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogOutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FirmwareLabelStat As ToolStripStatusLabel
    Friend WithEvents ToolStrip_SetTimeDate As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ConnectMenu As ToolStripMenuItem
    Friend WithEvents ConnectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripContScan As ToolStripMenuItem
    Friend WithEvents ConnectToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents ToolStrip_AdjustDisplay As ToolStripMenuItem
    Friend WithEvents EnterControllerCalibrationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStrip_calOutput As ToolStripMenuItem
    Friend WithEvents FactoryResetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModBus_ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenu_Password As ToolStripMenuItem
    Friend WithEvents ToolStripMenu_OutRange As ToolStripMenuItem
    Friend WithEvents ToolStripMenu_AlarmEnable As ToolStripMenuItem
    ''' <summary>
    ''' The log tab groups logTextBox with refreshLogsbtn and clrLogsbtn. The tab and its children
    ''' are laid out together, so hiding or removing the TabPage takes all three controls with it.
    ''' </summary>
    Friend WithEvents LogTab As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents refreshLogsbtn As Button
    Friend WithEvents clrLogsbtn As Button
    Friend WithEvents logTextBox As TextBox
    Friend WithEvents RelayTab As TabPage
    Friend WithEvents ChkSumError As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label25 As Label
    ''' <summary>
    ''' Each pump's limit is split across two boxes: a seconds box here and a minutes box a few
    ''' fields below. Because these are TextBoxes, their values arrive as strings and must be
    ''' parsed, and the reading code has to allow for empty or non-numeric text.
    ''' </summary>
    Friend WithEvents Pump3LimitSecond As TextBox
    Friend WithEvents Pump2LimitSecond As TextBox
    Friend WithEvents Pump1LimitSecond As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Pump3LimitMinute As TextBox
    Friend WithEvents Pump2LimitMinute As TextBox
    Friend WithEvents Pump1LimitMinute As TextBox
    ''' <summary>
    ''' PumpCycleStop, ActivatePumpsSelection and AlarmFloatSelection are ComboBoxes. SelectedIndex
    ''' is -1 and SelectedItem is Nothing while no entry is chosen, so code reading them has to
    ''' allow for that case.
    ''' </summary>
    Friend WithEvents PumpCycleStop As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents ActivatePumpsSelection As ComboBox
    Friend WithEvents AlarmFloatSelection As ComboBox
    Friend WithEvents Label28 As Label
#End Region
    '******************************************************************************************


    '******************************************************************************************
    '*  General Stuff *************************************************************************
    '******************************************************************************************

    'form status
    ''' <summary>
    ''' Color is a structure, so this field defaults to Color.Empty rather than Nothing.
    ''' </summary>
    Private buttonBackGround As Color

    'flag - running through form, updates in progress

    '******************************************************************************************
    '*  User information  *********************************************************************
    '******************************************************************************************

    '******************************************************************************************
    '*  Controller Table information  *********************************************************************
    '******************************************************************************************

    '******************************************************************************************
    '*  Text Files  ***************************************************************************
    '******************************************************************************************

    'file handling flags

    'app path

    'file paths

    '*****************************************************
    '*  global for accessing system information

    '*****************************************************
    '*  Global Declarations
    ''' <summary>
    ''' The thread runs off the UI thread, unlike refreshTimer, whose Tick is raised on the UI
    ''' thread. Anything it does to a control must therefore be marshalled back with Invoke.
    ''' </summary>
    Public updateThread As Threading.Thread
    ''' <summary>
    ''' Once Set, a ManualResetEvent stays signalled until Reset is called. While it is signalled
    ''' every wait on it returns at once and all waiting threads are released, so Reset must come
    ''' before another thread starts waiting on it. The field is Nothing until an instance is
    ''' created, so calling Set or WaitOne before then throws a NullReferenceException.
    ''' </summary>
    Friend updateThreadStop As ManualResetEvent

    'simulation Flags
    ''' <summary>
    ''' Public Boolean fields start as False. Any other class or thread can change them without
    ''' locking.
    ''' </summary>
    Public ConnectErrorFlag As Boolean

    'connection Flags
    Public ConnectedFlag As Boolean

    'Logging

    'settings


    'Mdi
    Private m_ChildFormNumber As Integer

End Class
