Option Strict Off
Option Explicit On
Module SystemInfo

    Public Class clsWMI

        ''' <summary>
        ''' The processor id that WMI gives for Win32_Processor (ProcessorId), one per processor,
        ''' run together.
        ''' </summary>
        Public Shared Function GetCPID() As String
            Dim cpid As String = ""
            Dim searcher As New System.Management.ManagementObjectSearcher("SELECT ProcessorId FROM Win32_Processor")
            For Each mo As System.Management.ManagementObject In searcher.Get()
                cpid = cpid & mo("ProcessorId")
            Next
            Return cpid
        End Function

        Public Shared Function StripNullCharacters(ByVal text As String) As String
            Return text.Replace(ControlChars.NullChar, "")
        End Function

        ''' <summary>
        ''' AES with a 128-bit key and IV derived from the pass phrase, so the same text and phrase
        ''' always give the same Base64 cipher text.
        ''' </summary>
        Private Shared Function Cipher(ByVal phrase As String) As System.Security.Cryptography.RijndaelManaged
            Dim derive As New System.Security.Cryptography.Rfc2898DeriveBytes(phrase, System.Text.Encoding.UTF8.GetBytes("ScopeComm.Salt"), 1000)
            Dim aes As New System.Security.Cryptography.RijndaelManaged()
            aes.BlockSize = 128
            aes.KeySize = 128
            aes.Key = derive.GetBytes(16)
            aes.IV = derive.GetBytes(16)
            Return aes
        End Function

        Public Shared Function EncryptString128Bit(ByVal text As String, ByVal phrase As String) As String
            Dim plain() As Byte = System.Text.Encoding.UTF8.GetBytes(text)
            Using enc As System.Security.Cryptography.ICryptoTransform = Cipher(phrase).CreateEncryptor()
                Return Convert.ToBase64String(enc.TransformFinalBlock(plain, 0, plain.Length))
            End Using
        End Function

        ''' <summary>
        ''' Text that is not Base64 cipher text of this phrase raises an error.
        ''' </summary>
        Public Shared Function DecryptString128Bit(ByVal text As String, ByVal phrase As String) As String
            Dim coded() As Byte = Convert.FromBase64String(text)
            Using dec As System.Security.Cryptography.ICryptoTransform = Cipher(phrase).CreateDecryptor()
                Return System.Text.Encoding.UTF8.GetString(dec.TransformFinalBlock(coded, 0, coded.Length))
            End Using
        End Function
    End Class

End Module
