' Stand-in for the vendor's sign-in/licence SOAP service (RPC/encoded SOAP 1.1, namespace
' urn:productlist), as called by src/lorlavo/Reference.vb. It always refuses: getUserInfo answers
' a melmeza whose login is "no" and ChengPass answers a refusal. Nothing makes it accept.
Imports System.Security
Imports System.Text
Imports System.Xml

Public Module LicenceService
    Private ReadOnly MelmezaMembers As String() = {"userid", "userfirstname", "userlastname", "etcode", "etname",
        "etsarbarg", "etaddress", "etrais", "ettel", "etfax", "ethesab", "ins", "find", "base", "chpass", "import",
        "sms", "users", "myversion", "cpuid", "expdate", "msgurl", "webTime", "login"}
    Public Const Refusal As String = "تغییر مشخصات کاربر انجام نشد"

    ' Builds the reply to one SOAP request body; status is 200, or 500 with a SOAP Fault.
    Public Function Answer(request As String, ByRef status As Integer) As Byte()
        Dim op As String = Nothing
        Try
            Dim doc As New XmlDocument()
            doc.LoadXml(request)
            Dim body = doc.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")
            If body.Count > 0 Then
                For Each n As XmlNode In body(0).ChildNodes
                    If n.NodeType = XmlNodeType.Element Then op = n.LocalName : Exit For
                Next
            End If
        Catch ex As XmlException
        End Try
        Dim ret As String
        If op = "getUserInfo" Then
            Dim sb As New StringBuilder("<return xsi:type=""tns:melmeza"">")
            For Each m In MelmezaMembers
                sb.Append("<" & m & " xsi:type=""xsd:string"">" & Refused(m) & "</" & m & ">")
            Next
            ret = sb.Append("</return>").ToString()
        ElseIf op = "ChengPass" Then
            ret = "<return xsi:type=""xsd:string"">" & SecurityElement.Escape(Refusal) & "</return>"
        Else
            status = 500
            Return Envelope("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>unknown operation " &
                            SecurityElement.Escape(If(op, "(none)")) & "</faultstring></soap:Fault>")
        End If
        status = 200
        Return Envelope("<ns1:" & op & "Response xmlns:ns1=""urn:productlist"">" & ret & "</ns1:" & op & "Response>")
    End Function

    ' A refused user: login "no", no permission, the server's clock, nothing else.
    Private Function Refused(member As String) As String
        Select Case member
            Case "login" : Return "no"
            Case "ins", "find", "base", "chpass", "import", "sms", "users" : Return "false"
            Case "webTime" : Return Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
            Case Else : Return ""
        End Select
    End Function

    Private Function Envelope(inner As String) As Byte()
        Return Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" &
            "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:soapenc=""http://schemas.xmlsoap.org/soap/encoding/""" &
            " xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""" &
            " xmlns:tns=""urn:LorlavoWebserverService"">" &
            "<soap:Body soap:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & inner & "</soap:Body></soap:Envelope>")
    End Function
End Module
