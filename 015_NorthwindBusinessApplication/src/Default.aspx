<%@ Page Language="vb" AutoEventWireup="true" CodeBehind="Web/Default.aspx.vb" Inherits="NorthwindBusinessApplication.Web.Default" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<%-- Hosts the Silverlight client (NorthwindBusinessApplication.xap, built from the client project
     whose generated proxies are 026) and talks to this site's domain services. --%>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>NorthwindBusinessApplication</title>
    <style type="text/css">
        html, body { height: 100%; overflow: auto; }
        body { padding: 0; margin: 0; }
        #silverlightControlHost { height: 100%; text-align: center; }
    </style>
</head>
<body>
    <form id="form1" runat="server" style="height: 100%">
        <div id="silverlightControlHost">
            <object data="data:application/x-silverlight-2," type="application/x-silverlight-2" width="100%" height="100%">
                <param name="source" value="ClientBin/NorthwindBusinessApplication.xap" />
                <param name="background" value="white" />
                <param name="minRuntimeVersion" value="4.0.50401.0" />
                <param name="autoUpgrade" value="true" />
                <a href="http://go.microsoft.com/fwlink/?LinkID=149156" style="text-decoration: none">
                    Get Microsoft Silverlight
                </a>
            </object>
        </div>
    </form>
</body>
</html>
