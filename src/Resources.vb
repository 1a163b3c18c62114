' Loads resources embedded in the running assembly, naming each as "ErgoClock." plus the given
' name, so "logo.png" is looked up as "ErgoClock.logo.png"; failures are logged, shown to the user
' and give Nothing.
Imports System.IO
Imports System.Drawing.Bitmap
Public Class Resources
    Public Shared Function GetEmbeddedImage(ByVal Image As String) As Bitmap
        Try
            Dim resourceAsm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim stream As Stream = resourceAsm.GetManifestResourceStream("ErgoClock" + "." + Image)
            ' An unknown name yields no stream, which makes this constructor throw, so the catch
            ' returns Nothing.
            Return New Bitmap(stream)
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
    Public Shared Function GetEmbeddedFile(ByVal Filename As String) As Stream
        Try
            Dim resourceAsm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Return resourceAsm.GetManifestResourceStream("ErgoClock" + "." + Filename)
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function
End Class
