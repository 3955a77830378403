' Stand-in for the online rates page that Currency Converter reads (/ucc/convert.cgi), which these
' machines cannot reach. It listens on loopback at the port given on its command line and takes the
' requests in proxy form, as the program sends them with http_proxy pointing here. It answers
' Amount=A&From=F&To=T with a page holding "A F = R T", R worked out from rates.txt beside it (units
' per one USD for every code). A code it does not know gets a page without that line.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module RatesServer

    Sub Main(ByVal args() As String)
        Dim dicRates As New Dictionary(Of String, Double)
        For Each strLine As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "rates.txt"))
            dicRates(strLine.Split(" "c)(0)) = Double.Parse(strLine.Split(" "c)(1), CultureInfo.InvariantCulture)
        Next

        Dim objListener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        objListener.Start()
        Do
            Using objClient As TcpClient = objListener.AcceptTcpClient()
                Try
                    Answer(objClient.GetStream(), dicRates)
                Catch ex As Exception
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(ByVal objStream As NetworkStream, ByVal dicRates As Dictionary(Of String, Double))
        Dim sr As New StreamReader(objStream)
        Dim objUri As New Uri(New Uri("http://localhost/"), sr.ReadLine().Split(" "c)(1))
        ' The headers end with a blank line.
        Do While sr.ReadLine() <> ""
        Loop

        Dim dicQuery As New Dictionary(Of String, String)
        For Each strPair As String In objUri.Query.TrimStart("?"c).Split("&"c)
            dicQuery(strPair.Split("="c)(0)) = Uri.UnescapeDataString(strPair.Substring(strPair.IndexOf("="c) + 1))
        Next

        Dim strStatus As String = "200 OK"
        Dim strBody As String = "No rate for that pair"
        If objUri.AbsolutePath <> "/ucc/convert.cgi" Then
            strStatus = "404 Not Found"
            strBody = "Not found"
        ElseIf dicQuery.ContainsKey("From") AndAlso dicQuery.ContainsKey("To") AndAlso dicRates.ContainsKey(dicQuery("From")) AndAlso dicRates.ContainsKey(dicQuery("To")) Then
            Dim strAmount As String = If(dicQuery.ContainsKey("Amount"), dicQuery("Amount"), "1")
            Dim dblResult As Double = Double.Parse(strAmount, CultureInfo.InvariantCulture) / dicRates(dicQuery("From")) * dicRates(dicQuery("To"))
            strBody = strAmount & " " & dicQuery("From") & " = " & dblResult.ToString("0.0000000", CultureInfo.InvariantCulture) & " " & dicQuery("To")
        End If

        Dim arrBody() As Byte = Text.Encoding.ASCII.GetBytes("<html><body><p>" & strBody & "</p></body></html>")
        Dim arrHead() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & strStatus & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & arrBody.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        objStream.Write(arrHead, 0, arrHead.Length)
        objStream.Write(arrBody, 0, arrBody.Length)
    End Sub

End Module
