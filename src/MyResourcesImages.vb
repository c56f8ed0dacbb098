''' <summary>
''' Each member carries an image file name in its Description attribute, so code that reads the
''' attribute can turn a member into its file name. Members have no explicit values, so they take 0
''' to 10 in declared order, and Friend limits them to this assembly.
''' </summary>
Friend Enum MyResourcesImages

    <System.ComponentModel.Description("FundoSocialEuropeu.png")> _
    FundoSocialEuropeu

    <System.ComponentModel.Description("MinisterioEducacao.jpg")> _
    MinisterioEducacao

    <System.ComponentModel.Description("MinisterioTrabalho.jpg")> _
    MinisterioTrabalho

    <System.ComponentModel.Description("img_efa.png")> _
    ImagemLogin

    <System.ComponentModel.Description("tit_efa.png")> _
    LoginTituloAPP

    <System.ComponentModel.Description("logo_inovar.png")> _
    LogoInovar

    <System.ComponentModel.Description("tit_prog_efa.png")> _
    LogoHeader

    <System.ComponentModel.Description("foto_user.png")> _
    LogoUser

    <System.ComponentModel.Description("white.jpg")> _
    white

    <System.ComponentModel.Description("txtLoginBack.png")> _
    TxtLoginBack

    <System.ComponentModel.Description("txtSenhaBack.png")> _
    TxtSenhaBack

End Enum
