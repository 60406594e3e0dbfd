Imports System.Net
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' Calls the running server's web methods with the SOAP the client sends, reading and writing
''' the server's own model classes. XIA_SERVER_URL names the service (run-tests.sh starts it).
''' </summary>
Friend Module Soap

    Private Const Ns As String = "http://calsanex-solutions.com/"
    Private Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"

    ''' <summary>Calls Method with name/value argument pairs; a SOAP fault throws with its text.</summary>
    Public Function [Call](Of T)(ByVal Method As String, ByVal ParamArray Args() As Object) As T
        Dim Body As New Text.StringBuilder
        Using W As XmlWriter = XmlWriter.Create(Body)
            W.WriteStartElement("soap", "Envelope", SoapNs)
            W.WriteStartElement("soap", "Body", SoapNs)
            W.WriteStartElement(Method, Ns)
            For i As Integer = 0 To Args.Length - 1 Step 2
                Serializer(Args(i + 1).GetType, CStr(Args(i))).Serialize(W, Args(i + 1))
            Next
            W.WriteEndDocument()
        End Using
        Dim Request As HttpWebRequest = CType(WebRequest.Create(Environment.GetEnvironmentVariable("XIA_SERVER_URL")), HttpWebRequest)
        Request.Method = "POST"
        Request.ContentType = "text/xml; charset=utf-8"
        Request.Headers("SOAPAction") = """" & Ns & Method & """"
        Dim Data() As Byte = New Text.UTF8Encoding(False).GetBytes(Body.ToString.Replace("utf-16", "utf-8"))
        Using S As IO.Stream = Request.GetRequestStream()
            S.Write(Data, 0, Data.Length)
        End Using
        Dim Response As WebResponse
        Try
            Response = Request.GetResponse()
        Catch ex As WebException When ex.Response IsNot Nothing
            Response = ex.Response
        End Try
        Dim Doc As XDocument
        Using Response
            Doc = XDocument.Load(Response.GetResponseStream())
        End Using
        Dim Fault As XElement = Doc.Descendants("faultstring").FirstOrDefault
        If Fault IsNot Nothing Then Throw New ApplicationException(Fault.Value)
        Dim Result As XElement = Doc.Descendants(XName.Get(Method & "Result", Ns)).FirstOrDefault
        If Result Is Nothing Then Return Nothing
        Return CType(Serializer(GetType(T), Method & "Result").Deserialize(Result.CreateReader), T)
    End Function

    Private Function Serializer(ByVal Type As Type, ByVal Name As String) As XmlSerializer
        Return New XmlSerializer(Type, Nothing, New Type() {}, New XmlRootAttribute(Name) With {.Namespace = Ns}, Ns)
    End Function

End Module
