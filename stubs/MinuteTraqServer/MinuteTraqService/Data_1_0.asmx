<%@ WebService Language="C#" Class="MinuteTraqServer.Data_1_0" %>
