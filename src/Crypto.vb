Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts the user names and passwords kept in Dashboard.ddb. DES in 8-byte blocks, written as
''' Base64, so a text of up to 15 characters fits the NVARCHAR(25) columns.
''' </summary>
Module Crypto
    Public Function Encrypt(ByVal strText As String, ByVal intKey As Integer) As String
        If strText = "" Then Return ""
        Dim bytText As Byte() = Encoding.UTF8.GetBytes(strText)
        Using des As DES = CreateDES(intKey)
            Return Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(bytText, 0, bytText.Length))
        End Using
    End Function

    Public Function Decrypt(ByVal strText As String, ByVal intKey As Integer) As String
        If strText = "" Then Return ""
        Try
            Dim bytText As Byte() = Convert.FromBase64String(strText)
            Using des As DES = CreateDES(intKey)
                Return Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(bytText, 0, bytText.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Function CreateDES(ByVal intKey As Integer) As DES
        Dim des As DES = DES.Create()
        Dim bytKey As Byte() = New Rfc2898DeriveBytes(intKey.ToString(), Encoding.ASCII.GetBytes("iGuideKey")).GetBytes(8)
        des.Key = bytKey
        des.IV = bytKey
        Return des
    End Function
End Module
