' Stand-in for the CryptoServer library's clsConnectionsStrings, which can't be had here: only the
' members that the program calls. The connections file lies in the program's folder; its CrypSP element
' holds the user, a salt and a check value that the password must derive; each module's string is
' stored AES-encrypted with a key derived from the password.
Public Class clsConnectionsStrings

    Public ReadOnly Property ConnXml As New Xml.XmlDocument

    Private ReadOnly fileName As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConnectionsStrings.xml")
    Private ReadOnly key As Byte()

    Public Sub New(ByVal user As String, ByVal password As String)
        ConnXml.Load(fileName)
        Dim crypSP As Xml.XmlElement = ConnXml.DocumentElement("CrypSP")
        Using derive As New Rfc2898DeriveBytes(password, Convert.FromBase64String(crypSP.GetAttribute("Salt")), 10000)
            key = derive.GetBytes(32)
            If user <> crypSP.GetAttribute("User") OrElse Convert.ToBase64String(derive.GetBytes(16)) <> crypSP.GetAttribute("Check") Then
                Throw New UnauthorizedAccessException("Usuario o clave incorrectos")
            End If
        End Using
    End Sub

    Public Function getConnectionString(ByVal server As String, ByVal moduleId As String) As String
        Dim data As Byte() = Convert.FromBase64String(ConnXml.DocumentElement(server)(moduleId).InnerText)
        Using aes As Aes = Aes.Create()
            Return Text.Encoding.UTF8.GetString(aes.CreateDecryptor(key, data.Take(16).ToArray()).TransformFinalBlock(data, 16, data.Length - 16))
        End Using
    End Function

    Public Function modConnectionString(ByVal server As String, ByVal moduleId As String, ByVal connectionString As String) As Boolean
        Dim serverNode As Xml.XmlElement = If(ConnXml.DocumentElement(server), ConnXml.DocumentElement.AppendChild(ConnXml.CreateElement(server)))
        Dim moduleNode As Xml.XmlElement = If(serverNode(moduleId), serverNode.AppendChild(ConnXml.CreateElement(moduleId)))
        Dim plain As Byte() = Text.Encoding.UTF8.GetBytes(connectionString)
        Using aes As Aes = Aes.Create()
            aes.Key = key
            moduleNode.InnerText = Convert.ToBase64String(aes.IV.Concat(aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)).ToArray())
        End Using
        ConnXml.Save(fileName)
        Return True
    End Function

End Class
