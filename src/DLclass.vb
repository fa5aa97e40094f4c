' Fetches the text at Urli synchronously over HTTP, through the Config proxy when one is set, and
' leaves the result in public fields. IsReady is false while DL runs and turns true in Finally on
' success or failure; TMP1 stays empty on success and holds the exception message otherwise.
Imports System.IO
Imports System.Net
Imports System.Text
Imports QC1x.Module1

Public Class DLclass
	Public Urli As String
	Public strTexT1 As String
	Public TMP1 As String
	Public IsReady As Boolean
	Public Sub DL()
		IsReady = False
		TMP1 = ""
		Dim response As System.Net.WebResponse = Nothing
		Try
			Dim oHttpRequest As System.Net.WebRequest = WebRequest.Create(Urli)

			' The proxy applies only when it is enabled, its name is non-blank and its port is
			' positive.
			If Config.UseProxy And Not Trim(Config.ProxyName) = "" And Config.ProxyPort > 0 Then
				Dim myProxy As New WebProxy(Trim(Config.ProxyName), Config.ProxyPort)
				myProxy.Credentials = New NetworkCredential(Trim(Config.ProxyUsername), Trim(Config.ProxyPassword))
				oHttpRequest.Proxy = myProxy
			End If

			strTexT1 = ""
			CType(oHttpRequest, System.Net.HttpWebRequest).UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.1; SV1; .NET CLR 1.1.4322; .NET CLR 2.0.50727)"
			response = oHttpRequest.GetResponse()
			Dim Reader As System.IO.StreamReader
			Reader = New StreamReader(response.GetResponseStream(), Encoding.ASCII)
			' The body is wrapped in double quotes, so an empty body yields two quote characters.
			strTexT1 = Chr(34) & Reader.ReadToEnd & Chr(34)
			response.Close()
			TMP1 = ""

		Catch ex As Exception
			Subs.LogExc(ex)
			TMP1 = (ex.Message)
			' An error answer such as a 404 page holds its connection until its response is closed.
			If TypeOf ex Is WebException AndAlso CType(ex, WebException).Response IsNot Nothing Then CType(ex, WebException).Response.Close()
		Finally
			' A response that failed while being read is closed here as well.
			If response IsNot Nothing Then response.Close()
			IsReady = True
		End Try
	End Sub
End Class
