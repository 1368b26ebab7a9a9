<%@ Page Language="C#" AutoEventWireup="false" Inherits="Sytavex._Install" %>
