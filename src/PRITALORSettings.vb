Imports System
Imports Microsoft.Win32

''' <summary>
''' The program's settings and the list of shredding algorithms. The settings are kept in the
''' registry beside the trial count, under a key of the program's own, encoded as PRITALORReg.vb
''' encodes the trial count.
''' </summary>
Module PRITALORSettings

    Public Structure AlgorithmInfo
        Public Name As String
        Public Description As String
    End Structure

    ' 1 or 0
    Public SETTINGS_CatchErrors As Integer
    ' 1 or 0
    Public SETTINGS_ShowLog As Integer
    ' Index in Alg, as EraseFile dispatches it
    Public SETTINGS_AlgorithmUsed As Integer

    Public Const CountAlg As Integer = 13

    ' Same order as the branches of EraseFile.
    Public Alg() As AlgorithmInfo = {
        NewAlg("PRITALOR", "1 pass: overwrites the whole file with a short text, over and over, then deletes it."),
        NewAlg("British HMG IS5 (Base Line)", "1 pass: zeros (0)."),
        NewAlg("Russian GOST P50739", "1 pass: random bytes."),
        NewAlg("US Air Force 5020", "3 passes: 0, 255, 170."),
        NewAlg("British HMG IS5 (Enhanced)", "3 passes: 0, 255, random bytes."),
        NewAlg("US DoD 5220.22-M", "3 passes: 0, 255, 151."),
        NewAlg("US Army AR380-19", "3 passes: random bytes, 75, 180."),
        NewAlg("German VSITR", "7 passes: 0, 255, 0, 255, 0, 255, 170."),
        NewAlg("Canadian RCMP TSSIT OPS-II", "7 passes: 0, 255, 0, 255, 0, 255, random bytes."),
        NewAlg("US DoD 5220.22-M (ECE)", "7 passes: 211, 44, random, random, 149, 106, random bytes."),
        NewAlg("Bruce Schneier", "7 passes: 0, 255, then 5 passes of random bytes."),
        NewAlg("Peter Gutmann (Lite)", "10 passes: random, 85, 170, three rotations of 146/73/36, 75, 180, 0, 255."),
        NewAlg("Peter Gutmann", "35 passes: 4 random, 85, 170, three rotations of 146/73/36, 0 to 255 in steps of 17, the three rotations again, three rotations of 109/182/219, 4 random.")}

    Const SettingsKey As String = ".Default\Software\PRITALORSoft\FileShredder\Settings"

    Private Function NewAlg(ByVal Name As String, ByVal Description As String) As AlgorithmInfo
        NewAlg.Name = Name
        NewAlg.Description = Description
    End Function

    Public Sub LoadSettings()
        Dim RKey As RegistryKey
        Try
            RKey = Registry.Users.OpenSubKey(SettingsKey)
            SETTINGS_CatchErrors = CType(decodeReg(RKey.GetValue("CatchErrors")), Integer)
            SETTINGS_ShowLog = CType(decodeReg(RKey.GetValue("ShowLog")), Integer)
            SETTINGS_AlgorithmUsed = CType(decodeReg(RKey.GetValue("AlgorithmUsed")), Integer)
            RKey.Close()
        Catch ex As Exception
            ' Nothing stored yet (a first start), or stored text that does not decode.
            SETTINGS_CatchErrors = 0
            SETTINGS_ShowLog = 1
            SETTINGS_AlgorithmUsed = 0
        End Try
    End Sub

    Public Sub SaveSettings()
        Dim RKey As RegistryKey = Registry.Users.CreateSubKey(SettingsKey)
        RKey.SetValue("CatchErrors", encodeReg(CType(SETTINGS_CatchErrors, String)), RegistryValueKind.String)
        RKey.SetValue("ShowLog", encodeReg(CType(SETTINGS_ShowLog, String)), RegistryValueKind.String)
        RKey.SetValue("AlgorithmUsed", encodeReg(CType(SETTINGS_AlgorithmUsed, String)), RegistryValueKind.String)
        RKey.Close()
    End Sub

End Module
