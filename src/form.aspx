<%@ Page Title="Register a place" MasterPageFile="~/public.Master" AutoEventWireup="false" CodeBehind="form.aspx.vb" Inherits="Allevel.form" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server" />
    <h2>Register a place</h2>
    <asp:Label ID="lblLocationFeedback" runat="server" />
    <p>Latitude: <asp:TextBox ID="txtLatitude" runat="server" />
        Longitude: <asp:TextBox ID="txtLogitude" runat="server" /></p>
    <p>Name: <asp:TextBox ID="txtName" runat="server" /></p>
    <p>Phone: <asp:TextBox ID="txtPhone" runat="server" />
        <asp:RequiredFieldValidator ID="RQPhone" runat="server" ControlToValidate="txtPhone" ErrorMessage="Phone is required" ForeColor="Red" />
        <asp:Label ID="lblPhoneFeedback" runat="server" ForeColor="Red" /></p>
    <p>Type: <asp:DropDownList ID="ddlType" runat="server" DataSourceID="sdsType" DataTextField="t_name" DataValueField="t_id" />
        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="ddlType" ErrorMessage="Type is required" ForeColor="Red" /></p>
    <p>Description: <asp:TextBox ID="txtDescription" runat="server" TextMode="MultiLine" /></p>
    <p>City: <asp:DropDownList ID="ddlCity" runat="server" DataSourceID="sdsCities" DataTextField="c_name" DataValueField="c_id" />
        <asp:RequiredFieldValidator ID="RQcity" runat="server" ControlToValidate="ddlCity" ErrorMessage="City is required" ForeColor="Red" /></p>
    <div class="g-recaptcha" data-sitekey="<%= ReCaptcha_Key %>" data-callback="captchaDone"></div>
    <%-- A password box is sent back empty, so each post of the form needs a fresh tick. --%>
    <asp:TextBox ID="txtCaptcha" runat="server" ClientIDMode="Static" TextMode="Password" style="display:none" />
    <asp:RequiredFieldValidator ID="rfvCaptcha" runat="server" ControlToValidate="txtCaptcha" ErrorMessage="Tick the captcha" ForeColor="Red" />
    <p><asp:LinkButton ID="btnAdd" runat="server" Text="Next" /></p>
    <script src="<%= ReCaptcha_Url %>api.js"></script>
    <script>
        function captchaDone(token) {
            document.getElementById('txtCaptcha').value = token;
        }
    </script>
    <asp:SqlDataSource ID="sdsCheckPhone" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT p_id FROM places WHERE p_phoneNumber = @phone">
        <SelectParameters>
            <asp:ControlParameter Name="phone" ControlID="txtPhone" PropertyName="Text" />
        </SelectParameters>
    </asp:SqlDataSource>
    <asp:SqlDataSource ID="sdsType" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT t_id, t_name FROM place_types ORDER BY t_id" />
    <asp:SqlDataSource ID="sdsCities" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT c_id, c_name FROM cities ORDER BY c_id" />
</asp:Content>
