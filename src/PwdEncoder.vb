Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The licence state of this run and the codes that tie a serial to this machine. loadActivationData
''' sets EncodeNum and ProductCode for the chosen product; FrmActivation sets the rest.
''' </summary>
Module PwdEncoder

    Enum Version_Type
        Trial
        Basic
        Standard
        Advanced
    End Enum

    Public EncodeNum As Integer
    Public ProductCode As String
    Public IsTrial As Boolean
    Public IsBasic As Boolean
    Public IsStandard As Boolean
    Public IsAdvanced As Boolean
    Public MyVersion As Version_Type
    Public MySerial As String

    Private Const PhoneChars As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"

    ''' <summary>
    ''' One round of the activation code's scrambling: every letter or digit becomes another one,
    ''' chained to the one before it, and anything else (the '-' separators) is dropped, so the
    ''' result is as long as the input's letters and digits and a round can be applied again.
    ''' </summary>
    Public Function EncryptPhone(ByVal Phone As String) As String
        Dim result As New StringBuilder
        Dim chain As Integer = 7
        For Each cont As Char In UCase(Phone)
            Dim n As Integer = PhoneChars.IndexOf(cont)
            If n >= 0 Then
                chain = (n * 5 + chain + result.Length * 11 + 3) Mod PhoneChars.Length
                result.Append(PhoneChars(chain))
            End If
        Next
        Return result.ToString
    End Function

    ''' <summary>
    ''' Encrypts Pass with AES under a key drawn from Key; the random IV leads the Base64 text.
    ''' </summary>
    Public Function EncryptPass(ByVal Pass As String, ByVal Key As String) As String
        Using aes As Aes = CreateAes(Key)
            aes.GenerateIV()
            Dim plain() As Byte = Encoding.UTF8.GetBytes(Pass)
            Dim cipher() As Byte = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
            Return Convert.ToBase64String(aes.IV.Concat(cipher).ToArray)
        End Using
    End Function

    Public Function DecryptPass(ByVal Pass As String, ByVal Key As String) As String
        Using aes As Aes = CreateAes(Key)
            Dim data() As Byte = Convert.FromBase64String(Pass)
            aes.IV = data.Take(16).ToArray
            Dim plain() As Byte = aes.CreateDecryptor().TransformFinalBlock(data, 16, data.Length - 16)
            Return Encoding.UTF8.GetString(plain)
        End Using
    End Function

    Private Function CreateAes(ByVal Key As String) As Aes
        Dim aes As Aes = Aes.Create()
        Using sha As SHA256 = SHA256.Create()
            aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(Key))
        End Using
        Return aes
    End Function

End Module
