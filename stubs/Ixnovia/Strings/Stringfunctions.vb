' Kleiner funktionierender Ersatz für den Teil "Strings" der Hilfsbibliothek des Herstellers (Ixnovia.Strings):
' Ver- und Entschlüsselung mit AES und dem 16-Byte-Schlüssel des Aufrufers (zufälliger IV vorangestellt, UTF-8, eine Zeile Base64).
' Überbrückungscodes (DecryptStringSimple) werden immer abgelehnt.
Imports System.Security.Cryptography
Imports System.Text

Namespace Ixnovia.Strings
    Public Class Stringfunctions
        Private Const BLOCKLENGTH As Integer = 16

        Public Shared Function EncryptString(Key As Byte(), Value As String) As String
            Using Cipher = Aes.Create()
                Cipher.Key = Key
                Cipher.GenerateIV()
                Dim Plain = Encoding.UTF8.GetBytes(Value)
                Using Encryptor = Cipher.CreateEncryptor()
                    Dim Encrypted = Encryptor.TransformFinalBlock(Plain, 0, Plain.Length)
                    Return Convert.ToBase64String(Cipher.IV.Concat(Encrypted).ToArray)
                End Using
            End Using
        End Function

        ''' <summary>Wirft bei Nothing, ungültigem Base64, falscher Länge, falschem Schlüssel bzw. Padding und ungültigem UTF-8.</summary>
        Public Shared Function DecryptString(Key As Byte(), Value As String) As String
            If Value Is Nothing Then Throw New ArgumentNullException(NameOf(Value))
            Dim Data = Convert.FromBase64String(Value)
            If Data.Length < 2 * BLOCKLENGTH OrElse Data.Length Mod BLOCKLENGTH <> 0 Then
                Throw New FormatException("Der verschlüsselte Text ist ungültig.")
            End If
            Using Cipher = Aes.Create()
                Cipher.Key = Key
                Cipher.IV = Data.Take(BLOCKLENGTH).ToArray
                Using Decryptor = Cipher.CreateDecryptor()
                    Dim Plain = Decryptor.TransformFinalBlock(Data, BLOCKLENGTH, Data.Length - BLOCKLENGTH)
                    Return New UTF8Encoding(False, True).GetString(Plain)
                End Using
            End Using
        End Function

        ''' <summary>Lizenz-Überbrückungscode: der Ersatz lehnt jeden Code ab.</summary>
        Public Shared Function DecryptStringSimple(Value As String) As String
            Throw New CryptographicException("Der Überbrückungscode ist ungültig.")
        End Function
    End Class
End Namespace
