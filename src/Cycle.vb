Imports Gma
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Public Class Cycle
    Public Shared count As Integer
    Public Shared mainTimer As System.Windows.Forms.Timer
    Public Shared XSSettings As XmlSerializer
    Public Shared Fs As FileStream
    Public Shared SettingsList As Settings

    ''' <summary>
    ''' Each call rereads Settings.xml and builds a new timer, so edits to the file only take effect
    ''' at the next restart of the cycle.
    ''' </summary>
    Public Shared Sub startTimer()
        Try
            'Initialize
            XSSettings = New XmlSerializer(GetType(Settings))
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\Settings.xml", FileMode.Open, FileAccess.Read)
            'Read out settings
            SettingsList = XSSettings.Deserialize(Fs)
            'Close stream
            Fs.Close()

            count = 0
            mainTimer = New System.Windows.Forms.Timer
            ' Interval is in minutes: 20 gives 1,200,000 ms. A value below 1 makes the Interval
            ' setter throw, which the Catch logs.
            mainTimer.Interval = SettingsList.Interval * 60000  'Inteval as set by User then multiplied by 60000 to get milisecound
            AddHandler mainTimer.Tick, AddressOf mainTimer_Tick   'Adds function to run on every interval
            mainTimer.Enabled = True
            LogError.logError("Main timer started")
        Catch ex As Exception
            If Not Fs Is Nothing Then Fs.Close()
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Shared Sub mainTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)   'Main event function
        Try
            LogError.logError("Main timer stoped")
            ' The timer is stopped before the check so no further tick fires while the pop-up is
            ' open. The Else path starts a fresh timer through startTimer.
            mainTimer.Stop()                                            'Stop the main timer
            mainTimer.Enabled = False
            ' Int truncates the idle minutes, so with Inactive at 5 an idle time of 4.9 minutes
            ' still counts as active. Saturday and Sunday never show the pop-up.
            If Int((Now - ErgoClock.Program.PC_Event).TotalMinutes) < SettingsList.Inactive And Now.DayOfWeek <> DayOfWeek.Sunday And Now.DayOfWeek <> DayOfWeek.Saturday Then
                'Checks if user is active
                LogError.logError("Pop up Exercise")
                'If user active call pop up form
                FrmPop.Show(frmMain)
            Else
                'If user not active restart timer and wait for next interval
                LogError.logError("Conditions not met - " & (Now - ErgoClock.Program.PC_Event).TotalMinutes & " - " & Now.DayOfWeek)
                startTimer()
            End If
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
