<%@ Page Inherits="vbCalendarSnippet.Calendar" AutoEventWireup="false" %>
<html><body><form runat="server">
<asp:Calendar id="calSource" runat="server" SelectionMode="DayWeekMonth" />
<asp:Label id="lblDate" runat="server" />
</form></body></html>
