<%@ Page Language="C#" AutoEventWireup="false" Inherits="Sytavex._System_Admin_User" %>
