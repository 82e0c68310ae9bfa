<%@ WebService Language="VB" Class="VelnoLia.WS_IL91, VelnoLia" %>
