<%@ Page AutoEventWireup="false" CodeBehind="Resultdisplay.aspx.vb" Inherits="_ResultDisplay" %>
<!DOCTYPE html>
<html>
<head>
    <title>Result</title>
</head>
<body>
    <%= mUserPanel %>
    <form id="form1" runat="server">
        <asp:Panel ID="pnlsubmit" runat="server">
            <table>
                <tr><td>Year</td><td><asp:DropDownList ID="Drop01" runat="server" /></td></tr>
                <tr><td>Class</td><td><asp:DropDownList ID="Drop02" runat="server" /></td></tr>
                <tr><td>Roll No</td><td><asp:TextBox ID="TextBox1" runat="server" /></td></tr>
                <tr><td></td><td><asp:Button ID="cmdsubmit" runat="server" Text="Submit" /></td></tr>
            </table>
            <asp:Label ID="lblMsg" runat="server" />
        </asp:Panel>
        <asp:Panel ID="pnlresult" runat="server">
            <table>
                <tr><td>Year</td><td><asp:Label ID="lblYear" runat="server" /></td></tr>
                <tr><td>Roll No</td><td><asp:Label ID="lblRollno" runat="server" /></td></tr>
                <tr><td>Name</td><td><asp:Label ID="lblName" runat="server" /></td></tr>
                <tr><td>Father's Name</td><td><asp:Label ID="lblFName" runat="server" /></td></tr>
                <tr><td>Mother's Name</td><td><asp:Label ID="lblMName" runat="server" /></td></tr>
            </table>
            <div id="NewResult" runat="server"><%= mResult %></div>
            <table id="oldResult" runat="server">
                <tr><th>Subject</th><th>Max Marks</th><th>Theory</th><th>Practical</th><th>Total</th></tr>
                <tr><td><asp:Label ID="lblSub1" runat="server" /></td><td><asp:Label ID="lblMaxMarks1" runat="server" /></td><td><asp:Label ID="lblThM1" runat="server" /></td><td><asp:Label ID="lblPrM1" runat="server" /></td><td><asp:Label ID="lblRes1" runat="server" /></td></tr>
                <tr><td><asp:Label ID="lblSub2" runat="server" /></td><td><asp:Label ID="lblMaxMarks2" runat="server" /></td><td><asp:Label ID="lblThM2" runat="server" /></td><td><asp:Label ID="lblPrM2" runat="server" /></td><td><asp:Label ID="lblRes2" runat="server" /></td></tr>
                <tr><td><asp:Label ID="lblSub3" runat="server" /></td><td><asp:Label ID="lblMaxMarks3" runat="server" /></td><td><asp:Label ID="lblThM3" runat="server" /></td><td><asp:Label ID="lblPrM3" runat="server" /></td><td><asp:Label ID="lblRes3" runat="server" /></td></tr>
                <tr><td><asp:Label ID="lblSub4" runat="server" /></td><td><asp:Label ID="lblMaxMarks4" runat="server" /></td><td><asp:Label ID="lblThM4" runat="server" /></td><td><asp:Label ID="lblPrM4" runat="server" /></td><td><asp:Label ID="lblRes4" runat="server" /></td></tr>
                <tr><td><asp:Label ID="lblSub5" runat="server" /></td><td><asp:Label ID="lblMaxMarks5" runat="server" /></td><td><asp:Label ID="lblThM5" runat="server" /></td><td><asp:Label ID="lblPrM5" runat="server" /></td><td><asp:Label ID="lblRes5" runat="server" /></td></tr>
                <tr><td><asp:Label ID="lblSub6" runat="server" /></td><td><asp:Label ID="lblMaxMarks6" runat="server" /></td><td><asp:Label ID="lblThM6" runat="server" /></td><td><asp:Label ID="lblPrM6" runat="server" /></td><td><asp:Label ID="lblRes6" runat="server" /></td></tr>
                <tr><td colspan="4">Total</td><td><asp:Label ID="lblTot" runat="server" /></td></tr>
            </table>
        </asp:Panel>
        <asp:Panel ID="PnlBtn" runat="server">
            <asp:Button ID="btnclose" runat="server" Text="Close" />
        </asp:Panel>
    </form>
</body>
</html>
