' Loads saved settings when the form opens, moves the form below the primary screen, and then
' shows either frmStats or the TC form as a form owned by this one. The menu handlers exit the
' application or bring frmStats forward. Each handler logs any exception's message and shows it in
' a message box instead of rethrowing.
Imports System.IO
Imports System.Xml.Serialization

Public Class frmMain
    Dim XSSettings As XmlSerializer
    Dim Fs As FileStream
    Dim SettingsList As Settings
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            XSSettings = New XmlSerializer(GetType(Settings))
            ' FileMode.Open throws if the file is missing, so control jumps to the Catch and
            ' neither owned form is shown.
            Fs = New FileStream(ErgoClock.Program.MyDocs & "\Resources\Settings.xml", FileMode.Open, FileAccess.Read)

            ' Deserializes only when the file has content. An empty file gives the defaults, TC False.
            If Fs.Length <> 0 Then
                SettingsList = CType(XSSettings.Deserialize(Fs), Settings)
            Else
                SettingsList = New Settings
            End If
            Fs.Close()

            ' Setting Top to the screen's bottom edge places the form below the primary screen's
            ' visible area.
            Me.Top = Screen.PrimaryScreen.Bounds.Bottom

            If SettingsList.TC = True Then
                My.Forms.frmStats.Show(Me)
            Else
                My.Forms.TC.Show(Me)
            End If

        Catch ex As Exception
            ' Fs is still Nothing if the FileStream constructor threw, hence the check before
            ' closing.
            If Not Fs Is Nothing Then Fs.Close()
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuClose.Click
        Try
            Me.Close()
            ' Application.Exit ends the message loop for all remaining forms, including the owned
            ' frmStats or TC.
            Application.Exit()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpen.Click
        Try
            ' A hidden frmStats is shown with this form as owner first; either way it ends up in
            ' front.
            If My.Forms.frmStats.Visible = False Then
                My.Forms.frmStats.Show(Me)
                My.Forms.frmStats.BringToFront()
            Else
                My.Forms.frmStats.BringToFront()
            End If
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
