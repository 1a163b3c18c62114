''' <summary>
''' Cycle reads this with XmlSerializer, which needs the public parameterless constructor and public
''' fields.
''' </summary>
Public Class Settings
    Public FirstName, LastName, Email As String                     'Information to pre-fill the Submit to Employer form
    Public WorkFrom, WorkTo As String                               '(Not implemented) Working hours
    ''' <summary>
    ''' In minutes. Cycle multiplies it by 60000, so it must be at least 1.
    ''' </summary>
    Public Interval As Integer                                      'Interval after which the Timer pops up the Reminder
    ''' <summary>
    ''' In minutes. Idle time below this, after truncation to whole minutes, counts as active.
    ''' </summary>
    Public Inactive As Integer                                      'I times actíon doesn't Happeden take the timer pauses and restarts
    Public TC As Boolean                                            'Boolean if user has read and agreed to our Terms and Conditions

    Public Sub New()                                                'Default constructor
    End Sub
    Public Sub New(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String)     'only work info constructor
        Me.FirstName = FirstName
        Me.LastName = LastName
        Me.Email = Email
    End Sub
    Public Sub New(ByVal WorkFrom As String, ByVal WorkTo As String, ByVal Email As String, ByVal Interval As Integer, ByVal Inactive As Integer, ByVal TC As Boolean)
        'full constructor
        Me.WorkFrom = WorkFrom
        Me.WorkTo = WorkTo
        Me.Email = Email
        Me.Interval = Interval
        Me.Inactive = Inactive
        Me.TC = TC
    End Sub
End Class
