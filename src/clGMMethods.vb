' Helpers for driving a running GoldMine client through its COM UI object. The client is detected
' by its main window class, and errors go to the Windows event log. GetMacro first checks that the
' client is running, then reuses or creates a UIClass, sends an XML command and reads the reply.
Option Strict On
Imports GoldMine
Imports System.Xml
Imports System.Runtime.InteropServices
Module clGMMethods

    Public Declare Function FindWindowA Lib "User32" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpWindowName As String) As IntPtr

    Public Function IsGMRunning() As Boolean
        Dim gmHwnd As System.IntPtr
        ' Passing no window name matches any top-level window with this class, so any nonzero
        ' handle counts as running.
        gmHwnd = clGMMethods.FindWindowA("GMFrame", vbNullString)
        Return (gmHwnd.ToInt32 <> 0)
    End Function

    ''' <summary>
    ''' Each overload swallows any failure to write the log and always returns True.
    ''' </summary>
    Public Function ErrorLogCodeHere(ByVal e As System.Runtime.InteropServices.COMException) As Boolean
        Try
            System.Diagnostics.EventLog.WriteEntry("My App", e.ToString, EventLogEntryType.Error)
        Catch

        End Try

        Return True
    End Function

    Public Function ErrorLogCodeHere(ByVal e As System.Exception) As Boolean
        Try
            System.Diagnostics.EventLog.WriteEntry("My App", e.ToString, EventLogEntryType.Error)
        Catch

        End Try

        Return True
    End Function
    Public Function ErrorLogCodeHere(ByVal sData As String) As Boolean
        Try
            System.Diagnostics.EventLog.WriteEntry("My App", sData, EventLogEntryType.Error)

        Catch

        End Try
        Return True
    End Function
    ''' <summary>
    ''' The result is empty on any failure, or when the reply code is not "1". When GoldMine is not
    ''' running, it is a message string instead.
    ''' </summary>
    Public Function GetMacro(ByVal sMacro As String, Optional ByRef GM As GoldMine.UIClass = Nothing) As String
        If (IsGMRunning() = False) Then
            Return "GoldMine is not running, so can't perform GetMacro"

        End If
        Dim blnCreated As Boolean = False

        If GM Is Nothing Then  ' check to see if it exist
            Try
                GM = New GoldMine.UIClass
                blnCreated = True
            Catch COM As System.Runtime.InteropServices.COMException
                ErrorLogCodeHere(COM)
                ' GM stays Nothing here, so ExecuteCommand throws below and the empty Catch leaves
                ' the result empty.
                blnCreated = False

            End Try
        End If

        GetMacro = String.Empty
        Try
            Dim oXML As New Xml.XmlDocument
            ' The request sent is the macro name as the text of a GMAPI element with call="Macro".
            oXML.LoadXml("<GMAPI call=""Macro""/>")
            Dim oNode As Xml.XmlElement = oXML.DocumentElement
            oNode.InnerText = sMacro
            oXML.LoadXml(GM.ExecuteCommand(oXML.OuterXml))
            If oXML.DocumentElement.FirstChild.Attributes("code").InnerText = "1" Then
                GetMacro = oXML.DocumentElement.FirstChild.InnerText
            End If
            oXML = Nothing
        Catch
        Finally
            ' Only an instance created here is released; one passed in by the caller is kept.
            If blnCreated = True Then GM = Nothing
        End Try
    End Function

End Module
