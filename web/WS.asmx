<%@ WebService Language="VB" Class="VelnoLia.WS_TioSeek, VelnoLia" %>
