<%@ WebService Language="VB" Class="LinksService" %>
