' Stand-in for GoldMine's API (GoldMine.UIClass), which can't be had here. The open contact is a
' text file of NAME=value lines named by the GOLDMINE_CONTACT environment variable.

Namespace GoldMine

    Public Class UIClass

        Public Sub New()
            If Not File.Exists(ContactFile()) Then
                Throw New COMException("GoldMine API unavailable: no open contact file " & ContactFile())
            End If
        End Sub

        ''' <summary>
        ''' Answers a GMAPI "Macro" request from the contact file, read anew at each call.
        ''' </summary>
        Public Function ExecuteCommand(ByVal xml As String) As String
            Dim request As New XmlDocument
            request.LoadXml(xml)
            Dim reply As New XmlDocument
            reply.LoadXml("<GMAPI><data code=""0""/></GMAPI>")
            Dim data As XmlElement = CType(reply.DocumentElement.FirstChild, XmlElement)
            If request.DocumentElement.GetAttribute("call") = "Macro" Then
                Dim name As String = request.DocumentElement.InnerText.TrimStart("&"c)
                For Each line As String In File.ReadAllLines(ContactFile())
                    Dim eq As Integer = line.IndexOf("="c)
                    If eq > 0 AndAlso String.Equals(line.Substring(0, eq).Trim(), name, StringComparison.OrdinalIgnoreCase) Then
                        data.SetAttribute("code", "1")
                        data.InnerText = line.Substring(eq + 1)
                        Exit For
                    End If
                Next
            End If
            Return reply.OuterXml
        End Function

        Private Shared Function ContactFile() As String
            Return If(Environment.GetEnvironmentVariable("GOLDMINE_CONTACT"), "")
        End Function

    End Class

End Namespace
