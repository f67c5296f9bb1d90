Imports System.Security.Cryptography

''' <summary>
''' The constructor sets none of these fields, so all of them stay Nothing.
''' </summary>
Friend Class CryptoState
    Private _rijndael As RijndaelManaged
    Private _encryptor As ICryptoTransform
    Private _decryptor As ICryptoTransform

    Public Sub New()

    End Sub

End Class
