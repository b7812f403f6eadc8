' STAND-IN for the vendor's licence library, which is not part of this project and can't be had.
' It holds only the members the program calls and always refuses: no copy is ever registered,
' Register turns down every key, and it makes no key. Reference is the customer reference the
' registration window shows, computed from the program's name and this machine's name.
Imports System.Security.Cryptography
Imports System.Text

Public Class PRITALORSoftLock

    Public Enum HashAlgorithms
        SHA1
    End Enum

    Public Property AppName As String
    Public Property Password As String
    Public Property HashAlgorithm As HashAlgorithms
    Public Property ReferenceLength As Integer
    Public Property RegistryBaseKey As String
    Public Property RegistrySubKey As String

    ''' <summary>
    ''' Always False: the stand-in registers no copy.
    ''' </summary>
    Public ReadOnly Property isRegistered As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The first ReferenceLength hex digits of the hash of AppName and this machine's name.
    ''' </summary>
    Public ReadOnly Property Reference As String
        Get
            Dim Hash As Byte()
            Using Hasher As SHA1 = SHA1.Create()
                Hash = Hasher.ComputeHash(Encoding.UTF8.GetBytes(AppName & Environment.MachineName))
            End Using
            Return BitConverter.ToString(Hash).Replace("-", "").Substring(0, ReferenceLength)
        End Get
    End Property

    ''' <summary>
    ''' Always refuses: no key registers a copy.
    ''' </summary>
    Public Function Register(ByVal Key As String) As Boolean
        Return False
    End Function

End Class
