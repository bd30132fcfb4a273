' Stand-in for the maker's shared library ERP.Public (not to be had): only the members the portal
' and the service stand-in call.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace ERP.Public

    Public Module Public_Main

        ''' <summary>
        ''' AES over the UTF-8 text, keyed by the SHA-256 of the key string; a random IV leads the
        ''' Base64 output. Nothing or "" gives "".
        ''' </summary>
        Public Function PM_EncryptStr(ByVal Text As String, ByVal Key As String) As String
            If String.IsNullOrEmpty(Text) Then Return ""
            Using Aes_Obj As Aes = Aes.Create()
                Aes_Obj.Key = Make_Key(Key)
                Aes_Obj.GenerateIV()
                Using MS As New MemoryStream
                    MS.Write(Aes_Obj.IV, 0, Aes_Obj.IV.Length)
                    Using CS As New CryptoStream(MS, Aes_Obj.CreateEncryptor(), CryptoStreamMode.Write)
                        Dim Data As Byte() = Encoding.UTF8.GetBytes(Text)
                        CS.Write(Data, 0, Data.Length)
                    End Using
                    Return Convert.ToBase64String(MS.ToArray())
                End Using
            End Using
        End Function

        Public Function PM_DecryptStr(ByVal Text As String, ByVal Key As String) As String
            If String.IsNullOrEmpty(Text) Then Return ""
            Dim Data As Byte() = Convert.FromBase64String(Text)
            Using Aes_Obj As Aes = Aes.Create()
                Aes_Obj.Key = Make_Key(Key)
                Dim IV(15) As Byte
                Array.Copy(Data, IV, 16)
                Aes_Obj.IV = IV
                Using MS As New MemoryStream(Data, 16, Data.Length - 16)
                    Using CS As New CryptoStream(MS, Aes_Obj.CreateDecryptor(), CryptoStreamMode.Read)
                        Using SR As New StreamReader(CS, Encoding.UTF8)
                            Return SR.ReadToEnd()
                        End Using
                    End Using
                End Using
            End Using
        End Function

        Private Function Make_Key(ByVal Key As String) As Byte()
            Using SHA As SHA256 = SHA256.Create()
                Return SHA.ComputeHash(Encoding.UTF8.GetBytes(If(Key, "")))
            End Using
        End Function

        ''' <summary>Nothing or DBNull gives "", anything else its text.</summary>
        Public Function PM_Null_Load(ByVal Value As Object) As String
            If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
            Return Value.ToString()
        End Function

        ''' <summary>Trims typed text and turns Arabic yeh and kaf into the Persian letters.</summary>
        Public Function PM_Clear_Text(ByVal Text As String) As String
            If Text Is Nothing Then Return ""
            Return Text.Trim().Replace(ChrW(&H64A), ChrW(&H6CC)).Replace(ChrW(&H643), ChrW(&H6A9))
        End Function

    End Module

End Namespace
