<%@ Page Title="Search" MasterPageFile="~/site.Master" AutoEventWireup="false" CodeBehind="search.aspx.vb" Inherits="Allevel.search" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server" />
    <h2>Find a place by phone number</h2>
    <p>
        <asp:TextBox ID="tSearch" runat="server" />
        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="tSearch" ErrorMessage="Enter a phone number" ForeColor="Red" />
        <asp:Button ID="bSearch" runat="server" Text="Search" />
        <asp:HiddenField ID="fSearchKeyword" runat="server" />
    </p>
    <asp:Panel ID="PanelNoResult" runat="server" Visible="false">
        <p>No approved place has this phone number.</p>
    </asp:Panel>
    <asp:Panel ID="PanelResultFound" runat="server" Visible="false">
        <asp:Panel ID="PanelReultDetails" runat="server" Visible="false">
            <p>Id: <asp:Label ID="LabelId" runat="server" /></p>
            <p>Name: <asp:Label ID="LabelName" runat="server" /></p>
            <p>Phone: <asp:Label ID="LabelPhone" runat="server" /></p>
            <p>Type: <asp:Label ID="LabelType" runat="server" /></p>
            <p>City: <asp:Label ID="LabelCity" runat="server" /></p>
            <p>Latitude: <asp:Label ID="LabelLat" runat="server" /></p>
            <p>Longitude: <asp:Label ID="LabelLong" runat="server" /></p>
            <p>Description: <asp:Label ID="LabelDescription" runat="server" /></p>
        </asp:Panel>
        <asp:Panel ID="PanelMap" runat="server" Visible="false">
            <asp:PlaceHolder ID="plBarCode" runat="server" />
            <p><a href="https://www.google.com/maps/search/?api=1&amp;query=<%= LabelLat.Text %>,<%= LabelLong.Text %>">Open on the map</a></p>
        </asp:Panel>
    </asp:Panel>
    <asp:SqlDataSource ID="SqlDataSourceSearch" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT p.p_id, p.p_latitude, p.p_longitude, p.p_type, c.c_name, p.p_name, p.p_phoneNumber, p.description FROM places p JOIN cities c ON c.c_id = p.p_city WHERE p.approved = 1 AND p.p_phoneNumber = @keyword">
        <SelectParameters>
            <asp:ControlParameter Name="keyword" ControlID="fSearchKeyword" PropertyName="Value" />
        </SelectParameters>
    </asp:SqlDataSource>
    <asp:SqlDataSource ID="sdsSearchLog" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        InsertCommand="INSERT INTO search_log (keyword, sysUser_id, search_time) VALUES (@keyword, @u_id, datetime('now'))">
        <InsertParameters>
            <asp:ControlParameter Name="keyword" ControlID="fSearchKeyword" PropertyName="Value" />
            <asp:SessionParameter Name="u_id" SessionField="u_id" />
        </InsertParameters>
    </asp:SqlDataSource>
</asp:Content>
