<%@ Application Language="C#" Inherits="LauncherDEMO.Global_asax" %>
