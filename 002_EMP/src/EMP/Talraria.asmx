<%@ WebService Language="C#" CodeBehind="Talraria.asmx.cs" Class="Emp.Talraria" %>
