' Stand-in for the rest of the site, which signs a user in and puts the check-out values of a
' record that another user holds into the session: here they come from the query string.
Public Class logon
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each strKey As String In Request.QueryString.Keys
            Session(strKey) = Request.QueryString(strKey)
        Next
        If Request.QueryString("UserID") IsNot Nothing Then Response.Redirect("checkedout.aspx", True)
    End Sub

End Class
