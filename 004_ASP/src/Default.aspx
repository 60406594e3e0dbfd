<%@ Page Language="C#" AutoEventWireup="false" Inherits="_Default" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>CALSANEX Solutions - XIA Links</title>
    <link href="css/calsanex.css" rel="stylesheet" type="text/css" />
</head>

<body>
    <form id="frmMaster" runat="server">
    <div>
        <table class="header">
            <tr>
                <td>
                    <asp:HyperLink ID="hypXIAHome" runat="server" NavigateUrl="~/Default.aspx">
                        <img style="border: none;" src="images/common/xialogo.jpg" alt="XIA Server Logo" />
                    </asp:HyperLink>
                </td>
                <td style="text-align: right; vertical-align: bottom;">
                    <div style="padding: 10px; color: #EEEEEE;">
                        <asp:Label ID="lblAccountInfo" runat="server" Text="[DYNAMIC]"></asp:Label>
                    </div>
                    <div style="padding: 0px 10px 10px 10px; color: #EEEEEE;">
                        <asp:Label ID="lblVersionID" runat="server" Text=""></asp:Label>
                    </div>
                </td>
            </tr>
        </table>
    
        <div style="padding: 20px;">
    
            <h3>
                <asp:Image ID="imgHome" runat="server" ImageUrl="~/images/home/globe.jpg" style="margin-right: 5px;" align="absMiddle" AlternateText="Globe Icon" />
                Welcome to XIA Links Server
            </h3><br />
            XIA Links is access via the XIA Links Client Application. Please configure your XIA Links Client to use this Address <br />
            <asp:HyperLink ID="hypXIALinksURL" runat="server"></asp:HyperLink><br />
            
            <br /><br /><br />
            <h3><img src="images/home/keyboard.jpg" align="absMiddle" style="margin-right: 5px;" /> Programming API</h3><br />
            To view the XIA Links API please goto <br />
            <asp:HyperLink ID="hypXIAAPIURL" runat="server" Target="_blank">XIA Links Web Service</asp:HyperLink><br />
 
            <br /><br /><br />
            <h3><img src="images/home/setup.jpg" align="absMiddle" /> Install the Links Client</h3><br />
            To install the XIA Links client please goto <br />
            <asp:HyperLink ID="hypXIALinksClient" runat="server" Target="_blank">XIA Links Client</asp:HyperLink><br />
 
            <br /><br />
            For more information please see the XIA Links Documentation
        </div>
    </div>
    </form>
</body>
</html>
