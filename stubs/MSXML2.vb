' Stand-in for the MSXML2 COM objects (MSXML2.XMLHTTP, MSXML2.ServerXMLHTTP) that the program makes
' with CreateObject. There is no COM off Windows: CreateObject finds these classes by their ProgId.
' Only the members that the program calls are here, and each does the real HTTP request with
' System.Net, so the http_proxy setting reaches it.

<Runtime.InteropServices.ProgId("MSXML2.XMLHTTP")> _
Public Class XMLHTTP
    Private Request As Net.HttpWebRequest
    Private TimeOut As Integer = 100000
    Public status As Integer
    Public ResponseBody As Byte()

    Public Sub Open(ByVal Method As String, ByVal URL As String, Optional ByVal Async As Boolean = False)
        Request = CType(Net.WebRequest.Create(URL), Net.HttpWebRequest)
        Request.Method = Method
    End Sub

    Public Sub setRequestHeader(ByVal Name As String, ByVal Value As String)
        Select Case LCase(Name)
            Case "accept"
                Request.Accept = Value
            Case "content-type"
                Request.ContentType = Value
            Case "if-modified-since"
                ' "0" only asks for a fresh copy, and nothing is cached here.
            Case Else
                Request.Headers(Name) = Value
        End Select
    End Sub

    ''' <summary>Resolve, connect, send and receive, in milliseconds; the longest bounds the request.</summary>
    Public Sub SetTimeOuts(ByVal Resolve As Integer, ByVal Connect As Integer, ByVal Send As Integer, ByVal Receive As Integer)
        TimeOut = Math.Max(Math.Max(Resolve, Connect), Math.Max(Send, Receive))
    End Sub

    Public Sub Send(Optional ByVal Body As String = "")
        Request.Timeout = TimeOut
        Request.ReadWriteTimeout = TimeOut
        If Request.Method = "POST" Then
            Dim Dat() As Byte = System.Text.Encoding.UTF8.GetBytes(Body)
            Using Out As IO.Stream = Request.GetRequestStream()
                Out.Write(Dat, 0, Dat.Length)
            End Using
        End If
        Dim Response As Net.HttpWebResponse
        Try
            Response = CType(Request.GetResponse(), Net.HttpWebResponse)
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            Response = CType(ex.Response, Net.HttpWebResponse)
        End Try
        Using Data As New IO.MemoryStream
            Response.GetResponseStream().CopyTo(Data)
            Response.Close()
            status = CInt(Response.StatusCode)
            ResponseBody = Data.ToArray()
        End Using
    End Sub
End Class

<Runtime.InteropServices.ProgId("MSXML2.ServerXMLHTTP")> _
Public Class ServerXMLHTTP
    Inherits XMLHTTP
End Class
