<%@ Page Language="C#" Inherits="EducacaoFormacaoAdultos.Recaptcha.AspxPage, EducacaoFormacaoAdultos" %>
<!DOCTYPE html>
<html>
<head>
    <title>Recaptcha</title>
    <script type="text/javascript">
        // chamada depois de uma resposta: avisa a janela que abriu a página
        function RaiseEvents() { if (window.parent !== window) window.parent.postMessage("RaiseEvents", "*"); }
    </script>
</head>
<body>
    <form id="form1" runat="server">
        <div class="g-recaptcha" data-sitekey="<%= SiteKey %>"></div>
        <textarea name="g-recaptcha-response"></textarea>
        <asp:Button ID="btnGo" runat="server" Text="Continuar" OnClick="btnGo_Click" />
    </form>
</body>
</html>
