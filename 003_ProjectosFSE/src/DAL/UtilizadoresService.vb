' Reads one user row by primary key from the database named in the ConexaoUtilizadores setting and
' returns its fifth column as a Boolean.
Imports System.Security.Cryptography
Imports System.Web.Security
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports System.Configuration


Namespace DAL
Public Class UtilizadoresService


    Public Function VerificaSeUtilizadorPodeSerApagado(ByVal Pk_Utilizador As Integer) As Boolean
        Dim ConStringUtilizadores As String = ConfigurationManager.AppSettings("ConexaoUtilizadores")
        Dim SqlUtilizador As String = "SELECT * FROM Utilizador WHERE PK_Utilizador = " & Pk_Utilizador
        Dim DsUtilizador As DataSet = GetDataSet(ConStringUtilizadores, SqlUtilizador)
        ' Column 4 is taken by position in SELECT *. An unknown key yields no row, so Rows(0)
        ' throws rather than returning False.
        Dim PodeSerEliminado As Boolean = DsUtilizador.Tables(0).Rows(0).Item(4)


        Return PodeSerEliminado

    End Function


End Class

End Namespace
