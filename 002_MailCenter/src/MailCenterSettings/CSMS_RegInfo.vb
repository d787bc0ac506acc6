Namespace MailCenterSettings
Module CSMS_RegInfo
    ''' <summary>
    ''' Shared by TrialExpire and GetTrial; its RegNum text is split on "-" into fields, and field 1
    ''' holds the registration level code that both methods switch on.
    ''' </summary>
    Dim winreg As New zenroRioReg

    ''' <summary>
    ''' Returns True when the registration counts as expired. The check has no Try, so a RegNum with
    ''' fewer than six "-" fields throws instead of returning.
    ''' </summary>
    Public Function TrialExpire() As Boolean
        Dim RegInfo() As String
        Dim checkdate As Date
        Dim range As Integer

        RegInfo = Split(winreg.RegNum, "-")
        checkdate = CDate("20" & RegInfo(2) & "/" & RegInfo(4) & "/" & RegInfo(3))
        ' Field 5 is converted implicitly to a number and taken from today's day of year. For
        ' example, on day 40 with field 5 = "20", range is 20, which is within 30 for the full
        ' code but over 15 for the trial code.
        range = Today.DayOfYear - RegInfo(5)
        Select Case RegInfo(1) 'Registration level number
            Case "1311811" 'Activation key number for full version
                If range > 30 Then
                    Return True
                End If
                Return False
            Case "169247358" 'Activation key for activate CSMS trial version
                If range > 15 Then
                    Return True
                End If
                Return False
            ' Any level code other than the two listed counts as expired.
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Builds a TrialVersion from the same fields. Field 2 is the two-digit year after "20", field
    ''' 3 is the month and field 4 is the day. The length defaults to 15 days, or 30 for the code
    ''' that also sets IsRegistered.
    ''' </summary>
    Public Function GetTrial() As TrialVersion
        Dim RegInfo() As String
        Dim days As Double
        Dim trialsettings As TrialVersion

        RegInfo = Split(winreg.RegNum, "-")
        days = 15 'Default trial tive in days

        'Full version registration numner settings
        trialsettings = New TrialVersion
        Select Case RegInfo(1)
            Case "439770"

                ' This level code yields Nothing rather than a TrialVersion, so callers must test
                ' for Nothing before reading any property.
                Return Nothing
            Case "1311811" 'Full Mail Center with POP3
                days = 30
                trialsettings.IsRegistered = True
        End Select

        trialsettings.StartDate = DateSerial("20" & RegInfo(2), RegInfo(3), RegInfo(4))
        trialsettings.RegNumber = RegInfo(1)
        trialsettings.EndDate = DateAdd(DateInterval.Day, days, trialsettings.StartDate)
        trialsettings.Duration = DateDiff(DateInterval.Day, trialsettings.StartDate, Today)
        trialsettings.TimeRemained = days - trialsettings.Duration
        ' The test is strict. A Duration of 20 against 15 days gives TimeRemained −5 and Expired
        ' True, while a Duration of exactly 15 gives 0 and stays unexpired.
        If trialsettings.Duration > days Then trialsettings.Expired = True
        Return trialsettings
    End Function

    ''' <summary>
    ''' Reads RegNum through its own zenroRioReg instance. It returns True only when field 1 equals
    ''' the fixed level code; a RegNum with no "-" makes RegInfo(1) throw, and the Catch turns that
    ''' into False.
    ''' </summary>
    Public Function zenrorioActivate() As Boolean
        'Full version registration numner settings
        Dim registration As New zenroRioReg
        Dim ReglevelNum As String = "439770"
        Dim RegInfo() As String
        RegInfo = Split(registration.RegNum, "-")
        Try
            If RegInfo(1) = ReglevelNum Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
''' <summary>
''' Plain result holder filled by GetTrial; Expired and IsRegistered stay False unless GetTrial sets
''' them.
''' </summary>
Public Class TrialVersion
    Public Property Expired As Boolean = False
    Public Property StartDate As Date
    Public Property EndDate As Date
    Public Property Duration As Double
    Public Property TimeRemained As Double
    Public Property RegNumber As String
    Public Property IsRegistered As Boolean = False

End Class
End Namespace
