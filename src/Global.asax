<%@ Application Inherits="vbCalendarSnippet.Global" %>
