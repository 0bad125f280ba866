<%@ Page Title="Orders" Language="vb" AutoEventWireup="false" CodeBehind="Default.aspx.vb" Inherits="NorthwindOrders.Orders" %>

<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Northwind Orders</title>
</head>
<body>
    <form id="form1" runat="server">
    <div>
        Ship city starts with:
        <asp:TextBox ID="FilterTextBox" runat="server" />
        <asp:Button ID="FilterButton" runat="server" Text="Filter" />
    </div>
    <asp:EntityDataSource ID="EntityDataSource1" runat="server"
        ContextTypeName="NorthwindOrders.NorthwindEntities" EntitySetName="Orders" />
    <asp:QueryExtender ID="QueryExtender1" runat="server" TargetControlID="EntityDataSource1">
        <asp:SearchExpression DataFields="ShipCity" SearchType="StartsWith">
            <asp:ControlParameter ControlID="FilterTextBox" />
        </asp:SearchExpression>
    </asp:QueryExtender>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="EntityDataSource1"
        AutoGenerateColumns="False" DataKeyNames="OrderID">
        <Columns>
            <asp:BoundField DataField="OrderID" HeaderText="OrderID" />
            <asp:BoundField DataField="CustomerID" HeaderText="CustomerID" />
            <asp:BoundField DataField="OrderDate" HeaderText="OrderDate" DataFormatString="{0:d}" />
            <asp:BoundField DataField="ShipName" HeaderText="ShipName" />
            <asp:BoundField DataField="ShipCity" HeaderText="ShipCity" />
            <asp:BoundField DataField="ShipCountry" HeaderText="ShipCountry" />
        </Columns>
    </asp:GridView>
    </form>
</body>
</html>
