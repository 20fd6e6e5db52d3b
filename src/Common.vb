Namespace Passwordstate

    Public Class Common

        ' Sends a request without a signed-in user to the sign-in page, which returns to the given
        ' path, and ends the request there.
        Public Shared Sub QuerySessionStatus(ByVal strPath As String)
            Dim ctx As HttpContext = HttpContext.Current
            If CStr(ctx.Session("UserID")) = "" Then
                ctx.Response.Redirect("~/logon.aspx?ReturnUrl=" & HttpUtility.UrlEncode(strPath), True)
            End If
        End Sub

        ' The styling markup that each page writes into its head.
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">body { font-family: Arial, sans-serif; font-size: 10pt; } a { color: #1f5c99; }</style>"
        End Function

    End Class

End Namespace
