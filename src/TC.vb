Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Terms and conditions, shown on start until the user agrees to them.
''' </summary>
Public Class TC
    Dim XSSettings As XmlSerializer
    Dim Fs As FileStream
    Dim SettingsList As Settings

    ''' <summary>
    ''' Agree: stores TC as True in Settings.xml, the other settings unchanged, and opens the
    ''' statistics window.
    ''' </summary>
    Private Sub butAgree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAgree.Click
        Try
            XSSettings = New XmlSerializer(GetType(Settings))
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\Settings.xml", FileMode.Open, FileAccess.Read)
            SettingsList = CType(XSSettings.Deserialize(Fs), Settings)
            Fs.Close()

            SettingsList.TC = True
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\Settings.xml", FileMode.Truncate, FileAccess.Write)
            XSSettings.Serialize(Fs, SettingsList)
            Fs.Close()

            My.Forms.frmStats.Show(My.Forms.frmMain)
            Me.Close()
        Catch ex As Exception
            If Not Fs Is Nothing Then Fs.Close()
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decline: ends the program, as the tray menu's Close does.
    ''' </summary>
    Private Sub butDecline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDecline.Click
        Try
            Application.Exit()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
