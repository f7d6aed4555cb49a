<%@ Application Language="C#" Inherits="ResultDEMO.Global_asax" %>
