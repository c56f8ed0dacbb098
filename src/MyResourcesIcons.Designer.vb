Friend Enum MyResourcesIcons

    <System.ComponentModel.Description("arrowdown.gif")> _
    arrowdown

    <System.ComponentModel.Description("arrowside.gif")> _
    arrowside

    <System.ComponentModel.Description("printer.png")> _
    printer

    <System.ComponentModel.Description("save-icon.png")> _
    saveicon

    <System.ComponentModel.Description("favicon")> _
    Inovar

    <System.ComponentModel.Description("adicionar.png")> _
    add

    <System.ComponentModel.Description("trash.png")> _
    delete

    <System.ComponentModel.Description("sige.png")> _
    sige

    <System.ComponentModel.Description("attach.png")> _
    attach

    <System.ComponentModel.Description("save-icon-red.png")> _
    saveiconRed

    <System.ComponentModel.Description("savemini.png")> _
    savemini

    <System.ComponentModel.Description("bt_entrar.png")> _
    BTentrarLogin

    <System.ComponentModel.Description("bt_ativar.png")> _
    Ativar

    <System.ComponentModel.Description("bt_previsualizar.png")> _
    PreVisualizar

    <System.ComponentModel.Description("bt_add_image.png")> _
    AdicionarImagem

    <System.ComponentModel.Description("excel.png")> _
    excel

    <System.ComponentModel.Description("bt_limpar2.png")> _
    limpar

End Enum
