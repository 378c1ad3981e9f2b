Imports System.Web
Imports System.Xml.XPath
Imports System.IO
Imports System.Net
Imports LanveTec.ENStandard

Module PostUtils
    ''' <summary>
    ''' Posts pData as a form body and returns the whole response as text. The URL is the scheme,
    ''' then "://", then host and target joined with nothing between them, so pTarget must carry its
    ''' own leading slash.
    ''' </summary>
    Public Function CShttpRequest2(ByRef pMethod As Object, _
                                       ByRef pHostName As Object, _
                                       ByRef pTarget As Object, _
                                       ByRef pUserAgent As Object, _
                                       ByRef pData As Object, _
                                       ByRef wsdlScheme As String) As String

        Dim strWSDL As String
        Dim st As String
        Dim enc As System.Text.ASCIIEncoding
        Dim myHttpWebRequest As HttpWebRequest
        Dim myWebResponse As WebResponse
        Dim postBytes As Byte()
        Dim postStream As Stream
        Dim myStreamReader As StreamReader

        Dim receiveStream As Stream

        strWSDL = wsdlScheme & "://" & pHostName & pTarget
        enc = New System.Text.ASCIIEncoding
        'Create a new HttpWebRequest object
        myHttpWebRequest = CType(WebRequest.Create(strWSDL), HttpWebRequest)
        myHttpWebRequest.Method = "POST"
        myHttpWebRequest.ContentType = "application/x-www-form-urlencoded"
        ' ASCII encoding turns any non-ASCII character into "?". Encode pData first, for example
        ' with URLEncode, whose output is pure ASCII.
        postBytes = enc.GetBytes(pData)
        ' ContentLength must be set before GetRequestStream and must equal the bytes written, or
        ' the request fails.
        myHttpWebRequest.ContentLength = postBytes.Length
        'Create stream and write the data into it
        postStream = myHttpWebRequest.GetRequestStream
        postStream.Write(postBytes, 0, postBytes.Length)
        ' Closing the stream ends the body. GetResponse then waits for the reply and throws
        ' WebException for error statuses.
        postStream.Close()
        'Calling the web service and get the response
        myWebResponse = myHttpWebRequest.GetResponse
        Try
            'Getting the response to a text stream.
            receiveStream = myWebResponse.GetResponseStream
            'Create an instance of the Streamreader class to read the stream.
            myStreamReader = New StreamReader(receiveStream, System.Text.Encoding.UTF8)
            st = myStreamReader.ReadToEnd
        Finally
            myWebResponse.Close()
        End Try
        CShttpRequest2 = st
    End Function

    '--------------------------------------------------------------------------------
    '   Name:      URLEncode
    '
    '   Purpose:    This function encodes the passed string to a usable
    '               URL value.
    '--------------------------------------------------------------------------------'
    Public Function URLEncode(ByVal inputStr As String) As String
        ' UrlEncode uses UTF-8, turns spaces into "+" and other reserved characters into %XX, so
        ' "a b&c" becomes "a+b%26c".
        URLEncode = HttpUtility.UrlEncode(inputStr)

    End Function


End Module
