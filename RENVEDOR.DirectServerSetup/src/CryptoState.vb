' Holds a RijndaelManaged instance with its encryptor and decryptor transforms.
Imports System.Security.Cryptography

Friend Class CryptoState
    Private _rijndael As RijndaelManaged
    Private _encryptor As ICryptoTransform
    Private _decryptor As ICryptoTransform

    Public Sub New()

    End Sub

End Class
