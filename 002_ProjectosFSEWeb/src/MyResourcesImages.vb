' Lists image resources. Each member's Description attribute names the image file it stands for,
' such as splash, title or logo pictures.
Imports System.ComponentModel

Friend Enum MyResourcesImages
    ''' <summary>
    ''' Because sem_foto is declared first, it holds value 0, which is the default for an unassigned
    ''' variable of this enum.
    ''' </summary>
    <Description("sem_foto.jpg")>
    sem_foto

    <Description("h9.png")>
    ImagemLogIn

    <Description("tit_cefl.png")>
    CEF

    <Description("tit_efa.png")>
    EFAEscolar

    <Description("tit_efa_profissional.png")>
    EFAPro

    <Description("tit_form_modularesl.png")>
    FM

    <Description("tit_paginas_vocacional.png")>
    Voc

    <Description("tit_profissional.png")>
    Pro

    <Description("tit_rec.png")>
    RVC

    <Description("inovar_big.png")>
    logo

    <Description("img_splash_fse.png")>
    AberturaInovar

    <Description("tit_splash_fse.png")>
    tituloAplicacao

    <Description("logo_inovar.png")>
    logoInovar
End Enum
