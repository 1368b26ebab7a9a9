<%@ Page Language="C#" AutoEventWireup="false" Inherits="Sytavex._Index" %>
