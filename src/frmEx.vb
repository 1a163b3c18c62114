''' <summary>
''' Full exercise view, opened by More on the pop-up, which sets DetExImg and stops the main timer.
''' </summary>
Public Class frmEx
    ''' <summary>
    ''' Closing the view starts the break cycle again.
    ''' </summary>
    Private Sub frmEx_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Cycle.startTimer()
        Catch ex As Exception
            LogError.logError(ex.Message)
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
