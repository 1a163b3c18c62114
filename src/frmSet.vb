Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Settings: the interval, the inactivity limit and the user's details in Settings.xml. Cycle
''' rereads the file, so a saved interval takes effect at the next restart of the cycle.
''' </summary>
Public Class frmSet
    Dim XSSettings As XmlSerializer
    Dim Fs As FileStream
    Dim SettingsList As Settings

    Private Sub frmSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            XSSettings = New XmlSerializer(GetType(Settings))
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\Settings.xml", FileMode.Open, FileAccess.Read)
            SettingsList = CType(XSSettings.Deserialize(Fs), Settings)
            Fs.Close()

            txtInterval.Text = SettingsList.Interval
            txtInactive.Text = SettingsList.Inactive
            txtFirstName.Text = SettingsList.FirstName
            txtLastName.Text = SettingsList.LastName
            txtEmail.Text = SettingsList.Email
        Catch ex As Exception
            If Not Fs Is Nothing Then Fs.Close()
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Save: writes the fields back; TC, WorkFrom and WorkTo keep the values read on Load.
    ''' </summary>
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Try
            SettingsList.Interval = CInt(txtInterval.Text)
            SettingsList.Inactive = CInt(txtInactive.Text)
            SettingsList.FirstName = txtFirstName.Text
            SettingsList.LastName = txtLastName.Text
            SettingsList.Email = txtEmail.Text
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\Settings.xml", FileMode.Truncate, FileAccess.Write)
            XSSettings.Serialize(Fs, SettingsList)
            Fs.Close()
            Me.Close()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
