<%@ Page AutoEventWireup="false" Inherits="logon" %>
<%-- Stand-in for the rest of the site's sign-in page: see stubs/Logon/Logon.vb. --%>
No user is signed in.
