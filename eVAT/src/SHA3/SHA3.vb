Imports Org.BouncyCastle.Crypto.Digests

Namespace SHA3
''' <summary>
''' SHA3 digests as upper-case hex, like the other hashes of the library. Text is hashed as UTF-8.
''' </summary>
Public Class SHA3

    Public Shared Function CalculateSHA3(text As String, bitSize As SHA3Bitsize) As String
        Return CalculateSHA3(System.Text.Encoding.UTF8.GetBytes(text), bitSize)
    End Function

    Public Shared Function CalculateSHA3(data As Byte(), bitSize As SHA3Bitsize) As String
        Dim digest As New Sha3Digest(CInt(bitSize))
        Dim hash(digest.GetDigestSize() - 1) As Byte
        digest.BlockUpdate(data, 0, data.Length)
        digest.DoFinal(hash, 0)
        Return Utils.BytesToASCIIString(hash).ToUpper
    End Function
End Class
End Namespace
