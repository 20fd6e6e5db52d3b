' Shows a notice explaining that a password record is checked out, built from checkout details
' already held in session state. On first load it checks the session and adds page styling, then
' names the checkout holder and either states the automatic check-in time, formatted for the
' user's culture, or says auto check-in is disabled.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.HttpContext
Imports Microsoft.VisualBasic
Imports System.Web.UI.WebControls
Imports System.Security.Cryptography 
Imports System.Web.HttpCookie
Imports System.Web.Configuration
Imports Passwordstate

Partial Class passwords_shared_checkedout
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Only the initial request builds the message, so postbacks skip rebuilding it.
        If Not Page.IsPostBack Then

            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            Dim strText As String = ""

            strText = "This password record is currently checked out to "
            ' Only the session values are HTML-encoded, so the break tags still render as markup.
            strText = strText & HttpUtility.HtmlEncode(Session("CheckOutUserName") & " (" & Session("CheckOutUserID") & ")") & ".<br><br>"

            Dim strCheckInAt As String = ""
            ' An empty check-in value marks automatic check-in as disabled.
            If Session("CheckInAt") <> "" Then

                ' A culture set for the user wins over the general culture setting.
                If Session("UserCultureInfo").ToString <> "" Then
                    With (New System.Globalization.CultureInfo(Session("UserCultureInfo").ToString(), False).DateTimeFormat)
                        ' The format is built from the culture's patterns, for example
                        ' "{0:M/d/yyyy h:mm:ss tt}" for en-US.
                        strCheckInAt = String.Format("{0:" & .ShortDatePattern & " " & .LongTimePattern & "}", CType(Session("CheckInAt"), DateTime))
                    End With
                Else
                    With (New System.Globalization.CultureInfo(Session("CultureInfo").ToString(), False).DateTimeFormat)
                        strCheckInAt = String.Format("{0:" & .ShortDatePattern & " " & .LongTimePattern & "}", CType(Session("CheckInAt"), DateTime))
                    End With
                End If

                strText = strText & "It will automatically be checked back in at " & strCheckInAt & " if not manually checked in beforehand."
            Else
                strText += "Automatic check-in for this record has been disabled."
            End If

            CheckedOutLabel.Text = strText

        End If

    End Sub

End Class
