<%@ Application Inherits="FenraNor.Global" %>
