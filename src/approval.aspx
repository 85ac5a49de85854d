<%@ Page Title="Review your place" MasterPageFile="~/public.Master" AutoEventWireup="false" CodeBehind="approval.aspx.vb" Inherits="Allevel.approval" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Review your place</h2>
    <p>Name: <asp:Label ID="LabelName" runat="server" /></p>
    <p>Phone: <asp:Label ID="LabelPhone" runat="server" /></p>
    <p>Type: <asp:Label ID="LabelType" runat="server" /></p>
    <p>City: <asp:Label ID="LabelCity" runat="server" /></p>
    <p>Latitude: <asp:Label ID="LabelLat" runat="server" /></p>
    <p>Longitude: <asp:Label ID="LabelLong" runat="server" /></p>
    <p>Description: <asp:Label ID="LabelDescription" runat="server" /></p>
    <asp:LinkButton ID="linkbtoonEdit" runat="server" Text="Edit" CausesValidation="false" />
    <asp:LinkButton ID="LinkButtonShowFormHideConfirm" runat="server" Text="Confirm" CausesValidation="false" />
    <asp:Panel ID="PanleInsertConfirmation" runat="server" Visible="false">
        <p>Your confirmation code: <asp:Label ID="Lable_conf_message" runat="server" /></p>
        <p>Enter the code: <asp:TextBox ID="textBox_confirmation" runat="server" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="textBox_confirmation" ErrorMessage="Enter the code" ForeColor="Red" /></p>
        <asp:LinkButton ID="buttonConfirm" runat="server" Text="Register" />
    </asp:Panel>
    <asp:Panel ID="panelWrongPassword" runat="server" Visible="false">
        <p style="color:red">Wrong confirmation code.</p>
    </asp:Panel>
    <asp:SqlDataSource ID="sdsPlaces" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        InsertCommand="INSERT INTO places (p_latitude, p_longitude, p_type, p_city, p_phoneNumber, p_name, description, approved, creation_date) VALUES (@lat, @long, @typ, @cty, @phn, @nme, @desc, 0, datetime('now'))">
        <InsertParameters>
            <asp:SessionParameter Name="lat" SessionField="lat" />
            <asp:SessionParameter Name="long" SessionField="long" />
            <asp:SessionParameter Name="typ" SessionField="typ" />
            <asp:SessionParameter Name="cty" SessionField="cty" />
            <asp:SessionParameter Name="phn" SessionField="phn" />
            <asp:SessionParameter Name="nme" SessionField="nme" ConvertEmptyStringToNull="false" />
            <asp:SessionParameter Name="desc" SessionField="desc" ConvertEmptyStringToNull="false" />
        </InsertParameters>
    </asp:SqlDataSource>
</asp:Content>
