' Shows help text for a pump controller program in one text control, picking the text from the
' label of the node chosen in a tree. When the form loads, the introduction is shown. After that,
' each change of tree selection runs a single Select Case on the node's text, and the matching
' branch overwrites the whole text control with a fixed string. The text control's contents are
' the only state the two handlers share, and every branch replaces rather than appends, so one
' topic is visible at a time. The Option Compare Text setting below applies to every string
' comparison in this file, including that Select Case.
Option Compare Text

''' <summary>
''' The class has no public members; its behaviour comes only from the two Handles clauses, which
''' tie HelpLoad to the form's Load event and HelpTopicTreeView to the tree's AfterSelect event.
''' </summary>
Public Class Help
    ''' <summary>
    ''' Kept apart from the event handlers because two paths need the same text: the Load handler
    ''' and the root tree node. With one copy, the opening page and the root topic cannot drift
    ''' apart when the wording is edited.
    ''' </summary>
    Private Sub ShowMainHelp()
        ' Assigning to Text discards whatever topic was shown before. Paragraphs are separated
        ' with vbCr, a lone carriage return (Chr(13)) rather than vbCrLf, and a doubled vbCr
        ' leaves a blank line between paragraphs. The default credentials mentioned here are only
        ' text; nothing in this class checks or sets them.
        HelpBox.Text = "The Model 430 Controller is a product of SymeLor Corporation." & vbCr &
                       "It may be configured as a pump up or pump down controller with up to three relay / pump outputs and a level alarm." & vbCr &
            "This may be high or low level depending onpump up / down configuration." & vbCr &
            "The USB connection allows for saving the settings from one controller and loading those same settings to another controller." & vbCr & vbCr &
            "After login screen, the program starts with the interface tab, as this will be the most common tab when interfacing with a controller. The default username is 'admin' (without quotes), and the default password is 'admin' (without quotes). This user may be deleted, although care should be taken when doing so, as this will make the program accessible to only registered users that have already been set up (see 'Users Tab')."
    End Sub

    ''' <summary>
    ''' Runs while the form is loading, so the text box already holds the introduction before the
    ''' user picks anything from the tree. Without this call the box would stay empty until the
    ''' first selection change.
    ''' </summary>
    Private Sub HelpLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is the same method the root node's branch calls, so the first screen and the root
        ' topic show identical text.
        ShowMainHelp()
    End Sub

    ''' <summary>
    ''' The topic is chosen only from the node's visible label; the sender, the node's position in
    ''' the tree and its other properties are ignored. Renaming a node in the tree therefore means
    ''' changing the matching Case string here too. Otherwise, selecting that node falls through to
    ''' Case Else and clears the box.
    ''' </summary>
    Private Sub HelpTopicTreeView(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles helpTree.AfterSelect
        ' e.Node is the node that has just become selected. AfterSelect is raised only when the
        ' selection changes, so clicking the node that is already selected does not rewrite the
        ' text.
        ' Option Compare Text at the top of this file makes these string comparisons ignore case.
        ' Under Option Compare Binary the node texts would have to match letter for letter.
        Select Case e.Node.Text
            ' Case Is = "..." is the same test as a plain Case "...". The cases are checked from
            ' top to bottom and the first match wins. All labels here are distinct, so their order
            ' does not change the result, but a repeated label would make its later branch
            ' unreachable.
            Case Is = "Model 430 Controller"
                ' The root node shows the same introduction as the form's load, so returning to it
                ' restores the opening page.
                ShowMainHelp()
            Case Is = "Users Tab"
                ' The access levels are written one per line, each indented with a single vbTab,
                ' in order from lowest to highest. This text only describes the levels; nothing in
                ' this class reads or enforces them, so any change to how access works has to be
                ' copied into this wording by hand.
                HelpBox.Text = "This is where you may add users to program. Note: these settings are not stored on the controller, but are simply access to the program from the computer it is installed on. " & vbCr & vbCr &
                    "You may also delete users, as well as select the level of access they may have to the program." & vbCr & vbCr &
                    "The levels of access are:" & vbCr &
                        vbTab & "View About – these users can do nothing in the program, except view the about dialog box which will give general information about the controller. They will not be able to see any settings or make any changes to any aspect of the program. This is the lowest level of access." & vbCr &
                        vbTab & "View Relays- users at this level, may view the relay tab. This will allow them to see what relays are on at any given time. They may also see the total run time of each relay. They will also be allowed to see if the pump alarms (Seal Fail, Contact Fail, Over Temperature, Spare) are enabled or not. This is the next lowest level of access, which includes everything in the lower level." & vbCr &
                        vbTab & "Change Relays – at this level, a user may not only view the status of the relays, but they will also be able to change that status. They will be able to use the HOA (Hand, Off, Auto) buttons to force on or off the relay. They will also be able to clear the total run time of the relay, as well as be able to change the status of the pump alarms; disabling or enabling them. This level will include things in all lower levels of access." & vbCr &
                        vbTab & "View Setting – users at this level, will be able to view the interface tab. This means they will be allowed to view the settings of the controller, but they will not be allowed to change any setting. This level of access, will also allow them to change the states of the relays, though they will not be able to change in setting." & vbCr &
                        vbTab & "Change Setting – at this level, a user can change anything about the controller. They can change the entire setup. The only thing prohibited at this level is adding users to the program's database, adding controllers, deleting users or controllers – any change to the program itself is prohibited. " & vbCr &
                        vbTab & "Admin – this is the top level of access. This user has access to everything and can add/delete users/controllers as well as view/change anything about the controller." & vbCr & vbCr &
                    "To add a new user, simply click the empty page icon on the menu bar, or select 'File' then 'New'. This will prompt you to add a username, assign them a password, and choose what level of access they will have. Clicking 'Cancel' here will abort and the user will not be added. Click 'Save to File' will add the user to the database and allow them to log in to the program."
            Case Is = "Controllers Tab"
                ' One assignment spans three paragraphs. The continuation lines after each & need
                ' no underscore because Visual Basic allows an implicit line continuation after a
                ' binary operator; removing an & between two literals would end the statement and
                ' break the build.
                HelpBox.Text = "This is to allow multiple controllers to be tracked with the software. " & vbCr & vbCr &
                    "You may name the controller, assign a location to remember where that controller is, enter the controller's password (if one exists) so that you may remember it when needed. The database will also remember when each entry was created. These settings are only stored locally on the computer that the software is installed on. They are not transmitted, nor stored on the controller." & vbCr & vbCr &
                    "To add a new controller, click the empty page icon on the menu bar, or select 'File' then 'New' from the menu. This will prompt you to give the controller a name, location and to select if the password is enabled and what that password is. Click 'Cancel' to abort and not add the controller. Click 'OK' to save the information to the software database."
            Case Is = "Interface Tab"
                ' This is the longest topic after the controller description. The folder path
                ' contains "[CURRENT USER]" as literal text; nothing substitutes the real user
                ' name or checks that the folder exists, so the location is only a description.
                ' The default file name and extension given here are also plain text, not read
                ' from any setting.
                HelpBox.Text = "This is the main tab of the program." & vbCr & vbCr &
    "It is where everything about the controller (except relay status) may be viewed and/or changed. " & vbCr &
    "When changing any settings, the 'Send' buttons will turn red signigying that the setting needs to be sent to the controller. If the 'Send' button is not clicked before disconnecting, the settings will not be saved in the controller (though you may still save them to a file)." & vbCr & vbCr &
    "Clicking the open folder icon on the menu bar, or clicking 'File' then 'Open' from the menu, will allow you to open a previously saved settings file (*.calrera). This will replace all settings on this page (as well as the settings for the pump alarms, on the relay tab). If a controller is connected when you open the file, the software will ask if you would like to send the settings to the controller. This option allows multiple controllers to be setup in a common way." & vbCr & vbCr &
    "The 'Edit' menu contains some other options to set in the controller. These options are not saved in the settings file and will need to be adjust for each controller. If you need to change the controller's time and/or date, you may click 'Edit' then 'Set Time & Date' from the menu. This will bring up a dialog (with the current date & time of the computer shown) and allow you to change if the controller will be used in a different time zone than the computer, for example. The 12 hr / 24 hr selection is for convience to the user, as the controller always stores and displays the time in 24 hour mode – the software will automatically make the conversion if needed. " & vbCr &
    "Clicking 'Cancel' will close the box and abort any changes. Clicking 'OK' will send the date and time to the controller, saving any changes. " & vbCr & vbCr &
    "If the display of the controller is too dark or light to read, you may adjust the backlight and contrast by clicking 'Edit' then 'Adjust Display Settings' Click 'Cancel' to abort and not save any changes, click 'Send' to send the settings to the controller and save them." & vbCr & vbCr &
    "You may change the Modbus configuration by clicking 'Edit' then 'Modbus Settings'. This will allow you to change the Modbus address and baud rate of the controller." & vbCr & vbCr &
    "If you have changed the input range of the controller (4mA = x Feet / 20mA = x Feet), you may also need to edit the 'Output Range'. Typically these will match, allowing the 4-20mA output of the controller to match and track the input. They may be set differently, however." & vbCr & vbCr &
    "If you would like to calibrate the input or output of 4-20mA signals, you may do so from the software. ***THIS IS NOT RECOMMENDED.*** This is also not a typical thing. Doing this from the controller's interface is a much safer way to calibrate, as calibrating the controller is also not a typical thing to do." & vbCr & vbCr &
    "The 'Connect' menu has some other options:" & vbCr &
    vbTab & "If you launched the program, and then connected the controller, you may need to click 'Scan for controller' for the software to find where the controller is connected." & vbCr &
    "You may click the 'Connect' option, which changes to 'Disconnect' if a controller is currently connected (you may also click the USB symbol on the tool bar)." & vbCr & vbCr &
    "You may click 'Factory Reset' to reset the settings in the currently connected controller to their factor defaults. **NOTE: This will reset the controller and exit the software." & vbCr & vbCr &
    "Under the 'Connect' menu is the option to 'Update Firmware' – this option is to be used only by contacting SymeLor Corporation, and will be explained how to use if necessary to upgrade the software inside the controller." & vbCr & vbCr & vbCr &
    "Clicking the disk icon on the menu bar, or clicking 'File' then 'Save' (or 'Save As') will allow you to save the current settings (after retrieving them from a controller) to a settings file (*.calrera). " & vbCr & vbCr &
    "On Windows 10, the default location (using 'Save') is:" & vbCr &
    "C:\Users\[CURRENT USER]\AppData\Roaming\SymeLor Corporation\Model 430" & vbCr &
    "{If you use 'Save As', you may choose any location on the computer to save the file, as well as name the file anything you would like.}" & vbCr &
    "The default filename is 'calrera430Settings.calrera'."
            Case Is = "Relays Tab"
                ' Every paragraph but the last ends with vbCr & vbCr, so the text stops without a
                ' trailing line break and the box does not show an empty last line.
                HelpBox.Text = "This tab will show the status of the relays. You may force on a relay by clicking the 'Hand' button. You may force off the relay by clicking the 'Off' button. Clicking the 'Auto' button will return that relay to automatic mode, and allow the controller to change the status. " & vbCr & vbCr &
                    "This tab also shows the total run time (in hours) of each relay since it was last reset, clicking the 'Reset' button will reset the total run time to 0.0 hours. Also, this screen will show if one of the relays has an Error status at the controller." & vbCr & vbCr &
                    "The alarm relay run time is not tracked, only the staus of if a level alarm is active will be shown." & vbCr & vbCr &
                    "The pump alarms may be viewed and/or changed from this tab as well. If there is a check mark next to the alarm, that alarm is enabled for all pumps." & vbCr & vbCr &
                    "Don't forget to click the 'Change Settings' button to send any changes to the controller."
            Case Is = "Logs Tab"
                ' The alarm list uses two levels of indentation. A single vbTab marks the two
                ' group headings ("System Alarm" and "Pump Alarm"), and vbTab & vbTab marks each
                ' alarm under them. The list is fixed text; it is not built from the logs or from
                ' any alarm values, so new alarm names must be added here by hand.
                HelpBox.Text = "This tab will allow the controller's logs to be downloaded and viewed. " & vbCr &
                    "The controller logs whenever an alarm happens, or when power is lost and restored. " & vbCr &
                    "The 'Refresh Logs' button will retrieve the logs from the controller and display them in the text box. The 'Clear Logs' button will send a command to the controller to clear all log data – this will ERASE all logs." & vbCr & vbCr &
                    "You may click the Open folder icon, or select 'File' then 'Open' from the menu, which will allow you to open a previously saved log file and display it in the text box." & vbCr &
                    "Once a controller's logs have been retrieved, you may click the disk icon, or select 'File' then 'Save' (or 'Save As') to save the logs to a CSV file (*.csv) which will allow you to open them in a spreadsheet program such as MS Excel." & vbCr & vbCr &
                    "On Windows 10, the default location (using 'Save') is:" & vbCr &
                    "C:\Users\[CURRENT USER]\AppData\Roaming\SymeLor Corporation\Model 430" & vbCr &
                    "{If you use 'Save As', you may choose any location on the computer to save the file, as well as name the file anything you would like.}" & vbCr & vbCr &
                    "The default filename is 'calrera430Log.csv'." & vbCr & vbCr &
                "Possible alarms are:" & vbCr &
                vbTab & "System Alarm" & vbCr &
                vbTab & vbTab & "Power Failure" & vbCr &
                vbTab & vbTab & "Probe Failure" & vbCr &
                vbTab & vbTab & "Power Restored" & vbCr &
                vbTab & vbTab & "Stop Float Error" & vbCr &
                vbTab & vbTab & "Lead Float Error" & vbCr &
                 vbTab & vbTab & "Lag Float Error" & vbCr &
                 vbTab & vbTab & "Unknown Alarm" & vbCr &
                vbTab & "Pump Alarm" & vbCr &
                vbTab & vbTab & "Seal Fail" & vbCr &
                vbTab & vbTab & "Over Temperature" & vbCr &
                vbTab & vbTab & "Contact Failure" & vbCr &
                vbTab & vbTab & "Spare Input"
            Case Is = "Controller Operation"
                ' Describes how the controller behaves. Figures such as the 0 to 10.0 second delay
                ' range and the default high value are plain text in this string; they are not
                ' read from or checked against any setting, so they must be edited here if the
                ' controller's limits change.
                HelpBox.Text = "The SymeLor Corporation Model 430 controller is designed to be a lift station controller with user adjustable features. The options allow for stocking one controller that may be configured for a variety of applications." & vbCr & vbCr &
                    "You may configure the Model 430 as either a pump up or pump down controller. Pump up generally means that the controller will turn on a pump or pumps to fill a tank which will bring the level up. While pump down generally means the Model 430 will turn on  a pump to empty a tank, thus bringing the level down." & vbCr & vbCr &
                    "The inputs can be configured to use either a 4-20mA signal from a tank level sensor, or basic float switches. It may also be configured to 'fail over to floats' upon an error condition sensed on the input – that is, if the input drops below 4mA." & vbCr & vbCr &
                    "When setting up the pump configuration of the Model 430, the first choice presented is this Down/Up choice, as well as the number of pumps that will be controlled." & vbCr &
                    "Up to three pumps may be controlled with a single Model 430. This allows for the faster emptying, or filling of a tank, should the controller decide that one pump is not working fast enough. " & vbCr &
                    "Note, however, that if using three pumps the controller will be unable to use 'floats' mode, as the float inputs are duplicated by the pump 3 alarm inputs. This also means that the 'fail over' mode mentioned above will be unavailable." & vbCr & vbCr &
                    "The next option when setting up the controller is the input type. " & vbCr &
                    "This may be selected as float, 4-20mA, or 4-20mA with fail-over to float. The float input type will use simple float switches to know when to turn the pumps on and off. The 4-20mA input type will use a tank level sensor, and the 4-20mA with fail-over type will use the tank level sensor, with a fail-over should a probe failure occur and the input reads less than 4 mA." & vbCr & vbCr &
                    "The next option when setting up, if either 4-20mA mode is selected, is to pick the units indicator. This may be selected as, Feet (FT), Inches (IN), Meters (M), or PSI (PI). " & vbCr &
                    "This is used as a placeholder on the screen as an aid to the end-user to know what units the tank level sensor is reading and calibrated to." & vbCr & vbCr &
                    "The next option is to select the actual input range. " & vbCr &
                    "The low and high values may be adjusted. The low value is the value at which the tank level reads 4mA (usually 0). " & vbCr &
                    "The high value is the value at which the tank level reads 20mA (default 11.5 FT)." & vbCr & vbCr &
                    "The set points may be selected next. " & vbCr &
                    "The Stop point is the point at which all pumps will turn off; the point at which the tank has been pumped down (or up) to. " & vbCr &
                    "The Lead point is the point at which the first (or lead) pump will turn on. " & vbCr &
                    "Note: if the number of pumps was set to one, then only this lead pump will show up. " & vbCr &
                    "The Lag 1 point is the point at which the second (or lag) pump will turn on. " & vbCr &
                    "The Lag 2 point is the point at which a second lag pump will turn on, should the tank level keep rising or falling. " & vbCr &
                    "Note: the Lag 2 point will only show up if the number of pumps was set to three. " & vbCr &
                    "The Alarm point is the point at which the alarm relay will activate signaling either a low or high level situation." & vbCr & vbCr &
                    "The next option is to set the output range. This usually matches the input range and is the range of the 4-20mA output. This will select when the controller should output 4mA (at what level) and when it should output 20mA. This may be reversed, if needed, from the input. The usual setting is for the input range and the output range to match." & vbCr & vbCr &
                    "The pumps may have alarm switches that the controller may respond to. The Model 430 expects these to be simple switch closures at its input. Each alarm may be disabled, though doing so will disable that alarm for all pumps. The alarms may be: 'Seal Fail', 'Over Temp' [Over temperature], 'Contact Fail' and 'Spare'." & vbCr & vbCr &
                    "The next option will be to tell the controller if float error correction should be used. This option only applies if either of the floats method was selected. " & vbCr &
                    "This means if the lag float is detected before the lead float, it will signal an alarm (improper sequence) and trip the lead pump in addition to the lag pump." & vbCr & vbCr &
                    "Selecting which pump may be the lead pump is the next option, and 'Alternate' may be selected in which two different pumps may take turns being the lead pump. To lessen the wear on one pump." & vbCr & vbCr &
                    "The next option is to 'Reset on Cont. Fail' – this will cause the next pump to activate should the current pump have a contactor failure." & vbCr & vbCr &
                    "Reset Cont Fail HOA, will allow the HOA status of the pump to change from off back to auto when the contactor failure error has been cleared." & vbCr & vbCr &
                    "The pump delay times may be adjusted from 0 to 10.0 seconds. " & vbCr &
                    "The on time delay will allow for a minimum time delay before the lag pump may be activated after the lead pump was activated. " & vbCr &
                    "The off time delay is the minimum time that should occur before turning off each pump."
            ' Reached by any node whose label matches none of the strings above. For example, a
            ' node labelled "Relay Tab" (singular), or "Relays Tab " with a trailing space, lands
            ' here, because Option Compare Text ignores case but not extra or missing characters.
            Case Else
                ' Clearing keeps the previous topic from staying on screen under a node it does
                ' not belong to. The box is left empty rather than showing the introduction.
                HelpBox.Clear()
        End Select
    End Sub
End Class
