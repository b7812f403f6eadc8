' Tracks whether the application is registered and, if not, keeps a trial-use counter in the
' registry. InitPRITALORSoftLock configures RVLSL, and when it reports unregistered, ReadTrial
' loads the counter and WriteTrial stores it back one lower. The counter sits under
' HKEY_USERS\.Default\Software\R101 as Base64 of UTF-16 text. RKey and TrialRemain are module
' state shared by these calls.
Imports System
Imports Microsoft.Win32

Module PRITALORReg

    Public Enum RegStatusArray
        REG
        UNREG
    End Enum
    Public RVLSL As New PRITALOR_Soft_Lock.PRITALORSoftLock

    Public RKey As RegistryKey
    Public AppStatus As RegStatusArray
    Public TrialRemain As Integer


    Public Sub InitPRITALORSoftLock()

        RVLSL.AppName = "fileshredder"
        RVLSL.Password = "PASSWORD_PLACEHOLDER"
        RVLSL.HashAlgorithm = PRITALOR_Soft_Lock.PRITALORSoftLock.HashAlgorithms.SHA1
        RVLSL.ReferenceLength = 6
        RVLSL.RegistryBaseKey = "PRITALORSoft\FileShredder"
        RVLSL.RegistrySubKey = "SerialNo"

        If Not RVLSL.isRegistered Then
            ReadTrial()
            ' VB converts "0" to a number here, so the count drops only while positive and stops
            ' at 0.
            If TrialRemain > "0" Then
                TrialRemain = TrialRemain - 1
                WriteTrial()
            End If
        End If

    End Sub

    Sub ReadTrial()
        Dim sVal As String
        Try
            'reg path = \hkey_users\.DEFAULT\Software\R101
            'REG_SZ - value name = Trial

            RKey = Microsoft.Win32.Registry.Users.OpenSubKey(".Default\Software\R101")
            sVal = CType(RKey.GetValue("Trial"), String)
            RKey.Close()

            ' Reverses encodeReg; for example, "MQAwAA==" decodes to "10".
            TrialRemain = CType(decodeReg(sVal), Integer)

        Catch ex As Exception
            ' Any failure, such as a missing key (RKey is Nothing) or bad Base64, resets the count
            ' to 10 and creates the value.
            TrialRemain = 10
            WriteTrialFirstRun()
        End Try
    End Sub

    Sub WriteTrial()
        Dim sVal As String
        sVal = encodeReg(CType(TrialRemain, String))

        ' Requires the key to exist already; ReadTrial has read it or created it.
        RKey = Microsoft.Win32.Registry.Users.OpenSubKey(".Default\Software\R101", True)
        RKey.SetValue("Trial", CType(sVal, String), Microsoft.Win32.RegistryValueKind.String)
        RKey.Close()
    End Sub

    Sub WriteTrialFirstRun()
        Dim sVal As String
        sVal = encodeReg(CType(TrialRemain, String))

        ' CreateSubKey makes the key exist before it is opened writable below.
        RKey = Microsoft.Win32.Registry.Users.CreateSubKey(".Default\Software\R101")

        RKey = Microsoft.Win32.Registry.Users.OpenSubKey(".Default\Software\R101", True)
        RKey.SetValue("Trial", CType(sVal, String), Microsoft.Win32.RegistryValueKind.String)
        RKey.Close()
    End Sub

    Function encodeReg(ByVal inString As String) As String

        Dim outString As String
        Dim inBytes As Byte()
        Dim myEncoding As New System.Text.UnicodeEncoding

        inBytes = myEncoding.GetBytes(inString)
        outString = Convert.ToBase64String(inBytes)

        Return (outString)

    End Function

    Function decodeReg(ByVal inString As String) As String

        Dim inBytes As Byte()
        Dim outString As String
        Dim myEncoding As New System.Text.UnicodeEncoding

        inBytes = Convert.FromBase64String(inString)
        outString = myEncoding.GetString(inBytes)

        Return (outString)

    End Function

End Module
