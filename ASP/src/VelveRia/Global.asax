<%@ Application Codebehind="Global.asax.cs" Inherits="velveRia.MvcApplication" Language="C#" %>
