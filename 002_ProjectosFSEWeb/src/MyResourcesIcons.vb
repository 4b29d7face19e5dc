' Lists icon resources. Each member carries a Description attribute that names its image file, so
' code that reads the attribute can map a member to a file.
Imports System.ComponentModel

''' <summary>
''' Members take implicit values from 0 in declaration order, so inserting one renumbers every later
''' member.
''' </summary>
Friend Enum MyResourcesIcons

    <Description("printer.png")>
    printer

    <Description("delete.png")>
    delete

    <Description("save-icon.png")>
    saveicon

    <Description("save-icon-red.png")>
    saveiconRed

    <Description("add.png")>
    add

    <Description("bt_entrar.png")>
    BotaoEntrada

    <Description("add2.png")>
    addNew

    <Description("bt_add_image.png")>
    addImage

    <Description("migrate.png")>
    migrate

    <Description("sige.png")>
    sinc

    <Description("trash.png")>
    deleteNew

    <Description("pesquisar.png")>
    pesquisa

    ''' <summary>
    ''' excel and newExcel name different files; keep both entries.
    ''' </summary>
    <Description("Excel-icon32.png")>
    excel

    <Description("excel.png")>
    newExcel


    <Description("word.png")>
    newWord

    <Description("pdf.png")>
    newPdf

    ''' <summary>
    ''' This entry names a .gif file rather than a .png file.
    ''' </summary>
    <Description("alert.gif")>
    alerta

    <Description("edit.png")>
    editar

End Enum
