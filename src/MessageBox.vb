Namespace Pelravia.UserControls

    ' A message box on a web page: a browser alert, started by the page that handles the request.
    Public Class MessageBox

        Public Shared Sub Show(ByVal message As String)
            Dim page As Page = DirectCast(HttpContext.Current.CurrentHandler, Page)
            page.ClientScript.RegisterStartupScript(GetType(MessageBox), message, "alert(" & HttpUtility.JavaScriptStringEncode(message, True) & ");", True)
        End Sub

    End Class

End Namespace
