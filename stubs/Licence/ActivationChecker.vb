' Stand-in for the licence component (serial number, activation and trial store).
' It always refuses: every check, activation, serial or trial call answers False and
' every getter answers "". No key, setting, date or class gets past it.
' The serial entry shows the program's LicenseForm, whose serial checks come back here and are refused.
Public NotInheritable Class ActivationChecker

    Public Const PROTECT_SERIAL_NO_SAITAMA As String = ""

    Private Sub New()
    End Sub

    ' --- keys and serials: none is held here ---
    Public Shared Function GetActivationKey() As String
        Return ""
    End Function

    Public Shared Function GetActivationCode() As String
        Return GetActivationKey()
    End Function

    Public Shared Function GetMachineCode() As String
        Return GetActivationKey()
    End Function

    Public Shared Function GetLicenseInfo() As String
        Return GetActivationKey()
    End Function

    Public Shared Function GetSerialNo() As String
        Return ""
    End Function

    Public Shared Function GetSerialNumber() As String
        Return GetSerialNo()
    End Function

    ' --- checks: all refuse ---
    Public Shared Function IsActivated(ByVal key As String) As Boolean
        Return False
    End Function

    Public Shared Function IsLicensed(ByVal info As String) As Boolean
        Return IsActivated(info)
    End Function

    Public Shared Function CheckSerialNo(ByVal serialNo As String) As Boolean
        Return False
    End Function

    Public Shared Function IsValidSerial(ByVal serialNo As String) As Boolean
        Return CheckSerialNo(serialNo)
    End Function

    Public Shared Function RegisterSerialNo(ByVal serialNo As String) As Boolean
        Return False
    End Function

    Public Shared Function StartTrial(ByVal product As String) As Boolean
        Return False
    End Function

    ' --- activation UI: the licence server can't be reached, so activation always fails ---
    Public Shared Function Activate(ByVal owner As System.Windows.Forms.IWin32Window) As Boolean
        Return False
    End Function

    Public Shared Function TryActivate(ByVal owner As System.Windows.Forms.IWin32Window) As Boolean
        Return Activate(owner)
    End Function

    Public Shared Function RunActivation(ByVal owner As System.Windows.Forms.IWin32Window) As Boolean
        Return Activate(owner)
    End Function

    Public Shared Function EnterSerialNumber(ByVal owner As System.Windows.Forms.IWin32Window) As Boolean
        Using f As New LicenseForm
            Return f.ShowDialog(owner) = System.Windows.Forms.DialogResult.OK
        End Using
    End Function

End Class
