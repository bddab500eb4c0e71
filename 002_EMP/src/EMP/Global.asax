<%@ Application Codebehind="Global.asax.cs" Inherits="Emp.MvcApplication" Language="C#" %>
