' Lets the user pick a file, give it a description and store its bytes against a project. A caller
' first calls PopulateForm, which leaves the document key at 0 and may take the description from
' the DocumentoProjecto view, or PopulateToEdit, which loads an existing record by key; both set
' the active project key. The file dialog handler records the chosen path and posted file name.
' The save button reads that file into memory, passes it to DocumentosServices, then closes the
' form and raises Guardado.
Imports MilaLia.Core.Web.Style
Imports Gizmox.WebGUI.Forms
Imports ProjectosFSE.Dto
Imports InovarDal.DALIMAGENS
Imports ProjectosFSE.DAL
Imports Gizmox.WebGUI.Common
Imports System.IO
Imports System.ComponentModel
Public Class J_DocumentoProjecto
#Region "Members"
    ''' <summary>
    ''' Raised on every save click, whether or not a file was stored.
    ''' </summary>
    Public Event Guardado()
    Private _Pk_ProjectoActivo As Integer
    Private _DocumentoProjecto As DocumentoProjectoView
    Private Servico As DocumentosServices
    ''' <summary>
    ''' Stays 0 unless PopulateToEdit loaded a record, and is passed unchanged to the save service.
    ''' </summary>
    Private _Pk_Documento As Integer = 0
    ''' <summary>
    ''' Set, along with _Caminho, only by the FileOk handler, and both must be non-empty for an
    ''' upload to happen.
    ''' </summary>
    Private _NomeF As String = ""
    Private _Caminho As String = ""

    Dim dirtyWarning As New WarningOnDirty

#End Region

#Region "Propriedades"
    ''' <summary>
    ''' Write-only. It is read only by PopulateForm, so it must be set before that call.
    ''' </summary>
    <Browsable(False)> _
    Public WriteOnly Property DocumentoProjecto As DocumentoProjectoView
        Set(ByVal value As DocumentoProjectoView)
            _DocumentoProjecto = value
        End Set
    End Property
#End Region

#Region "MEtodos"
    Public Sub PopulateForm(Pk_ProjectoActivo As Integer)
        Styler.ForceApply(Me)

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        dirtyWarning.SetWarningsToEnableTo(True)

        _Pk_ProjectoActivo = Pk_ProjectoActivo
        If _DocumentoProjecto IsNot Nothing Then
            txtDescricao.Text =  _DocumentoProjecto.descricao
        End If
    End Sub

    Public Sub PopulateToEdit(ByVal Pk_Documento As Integer, ByVal Pk_Projecto As Integer)

        Dim Docpro As New DocumentosProjectoFSE(DocumentosProjectoFSE.Columns.Pk_DocumentosProjectoFSE, Pk_Documento)
        _Pk_Documento = Docpro.Pk_DocumentosProjectoFSE
        _Pk_ProjectoActivo = Pk_Projecto
        txtDescricao.Text = Docpro.Designacao

    End Sub
#End Region

#Region "Eventos"
    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        ' With no file chosen nothing is saved, yet the form still closes and raises Guardado.
        If _Caminho <> "" And _NomeF <> "" Then
            SaveFileToDB(_Pk_Documento, _Pk_ProjectoActivo, _Caminho, _NomeF, txtDescricao.Text)
        End If

        ' Guardado fires after the form is closed and disposed, so its handlers should not use
        ' this form's controls.
        Me.Close()
        Me.Dispose()
        RaiseEvent Guardado()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            Dim oFile As OpenFileDialog = CType(sender, OpenFileDialog)
            _Caminho = oFile.FileName
            ' The stored name is the first posted file's name with any directory part removed,
            ' while _Caminho keeps the dialog's FileName for reading.
            _NomeF = Path.GetFileName(CType(oFile.Files(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)
            txtLocalizacao.Text = _Caminho
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Metodos"
    Private Sub SaveFileToDB(ByVal Pk_Documento As Integer, ByVal Fk_Projecto As Integer, ByVal strFilePath As String, ByVal NomeF As String, ByVal Descricao As String)
        Servico = New DocumentosServices()
        Me.Cursor = Cursors.WaitCursor

        Dim fs As FileStream
        Dim fi As FileInfo
        Dim getFileBytes() As Byte
        Try
            fs = New FileStream(strFilePath,
                                 FileMode.Open, FileAccess.Read)
            fi = New FileInfo(strFilePath)
            ReDim getFileBytes(fi.Length)
            getFileBytes = New System.IO.BinaryReader(fs).ReadBytes(fi.Length)
            fs.Close()

            Servico.SaveDocumentoEmImagens(Pk_Documento, _Pk_ProjectoActivo, NomeF, Descricao, getFileBytes)

        Catch ex As Exception
            ' A failure while opening, reading or saving shows this single warning, and the form
            ' still closes afterwards.
            MyMsg.W("Erro ao guardar o Documento na Base de Dados.")

        Finally
            fs = Nothing
            fi = Nothing
            getFileBytes = Nothing
            ' The cursor is restored on success and failure alike.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

    Private Sub J_DocumentoProjecto_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Ties dirty tracking to the save button and to every control on this form.
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub
End Class
