<%@ Application Inherits="VelnoLia.WS_Global, VelnoLia" %>
