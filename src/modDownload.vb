' This is the web download module for Currency Converter

Option Strict On
Imports System.Net

Module modDownload

    ''' <summary>
    ''' Returns the whole response body as text, or the string "False" if the request, reading or
    ''' decoding fails.
    ''' </summary>
    Public Function Download(ByVal strURL As String) As String
        Dim wrRq As HttpWebRequest = DirectCast(WebRequest.Create(strURL), HttpWebRequest)
        Dim wrResp As HttpWebResponse = Nothing
        Dim intBuffSize As Integer = 1024
        Dim arrBuff(intBuffSize + 1) As Char
        Dim intReadCount As Integer = 0
        Dim sr As IO.StreamReader
        Try
            wrResp = DirectCast(wrRq.GetResponse(), HttpWebResponse)
            wrRq.AllowAutoRedirect = True
            ' ASCII decoding turns every non-ASCII byte into a question mark.
            sr = New IO.StreamReader(wrResp.GetResponseStream(), Text.Encoding.ASCII)
            intReadCount = sr.Read(arrBuff, 0, intBuffSize)
            Dim strResults As String = ""
            ' Read returns 0 only at end of stream, which ends the loop.
            Do While intReadCount > 0
                strResults &= New [String](arrBuff, 0, intReadCount)
                intReadCount = sr.Read(arrBuff, 0, intBuffSize)
            Loop
            Return strResults
        Catch ex As Exception
            Return "False"
        Finally
            ' Closing the response also closes its stream and frees the connection for the next call.
            If wrResp IsNot Nothing Then wrResp.Close()
        End Try
    End Function

End Module
