<%@ WebService Language="VB" Class="VelnoLia.WS_EOrder, VelnoLia" %>
