' Stands in for Crystal Reports' CrystalDecisions.CrystalReports.Engine: the report document the
' code fills (formula fields, subreports, data tables) and its export to PDF. There is no .rpt
' layout here: a formula field, subreport, table or section is made the first time it is addressed.
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.[Shared]

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _dataDefinition As New DataDefinition
        Private ReadOnly _database As New Database
        Private ReadOnly _reportDefinition As New ReportDefinition
        Private _subreports As Subreports

        Public Property Name As String

        Public Sub New()
            Name = Me.GetType().Name
        End Sub

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _dataDefinition
            End Get
        End Property

        Public ReadOnly Property Database As Database
            Get
                Return _database
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _reportDefinition
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                If _subreports Is Nothing Then _subreports = New Subreports
                Return _subreports
            End Get
        End Property

        Public Sub SetDataSource(dataTable As DataTable)
            Database.Tables(0).SetDataSource(dataTable)
        End Sub

        ''' <summary>
        ''' Writes a PDF listing the report's name, its formula fields' values, its data rows and
        ''' each subreport with its own fields and rows.
        ''' </summary>
        Public Function ExportToStream(formatType As ExportFormatType) As Stream
            ' Only PDF is accepted here. Real Crystal Reports ExportToStream also exports other
            ' formats, such as Word and Excel.
            If formatType <> ExportFormatType.PortableDocFormat Then
                Throw New NotSupportedException("Export format " & formatType.ToString() & " is not supported.")
            End If
            ' The PDF is a plain listing of names, formula values and data rows. It is not the
            ' designed layout that Crystal Reports renders from the .rpt file.
            Dim pdf As New PdfListing
            WriteTo(pdf, 14)
            If _subreports IsNot Nothing Then
                For Each s In _subreports.Items
                    s.WriteTo(pdf, 11)
                Next
            End If
            Dim ms As New MemoryStream
            pdf.Save(ms)
            ms.Position = 0
            Return ms
        End Function

        Private Sub WriteTo(pdf As PdfListing, titleSize As Double)
            pdf.Heading(Name, titleSize)
            For Each f In DataDefinition.FormulaFields.Items
                pdf.Line(f.Name & ": " & f.Value)
            Next
            For Each t In Database.Tables.Items
                pdf.Table(t.Name, t.Data)
            Next
        End Sub

        Public Sub Close()
            Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Base of the generated report wrappers.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class DataDefinition
        Private ReadOnly _formulaFields As New FormulaFieldDefinitions

        Public ReadOnly Property FormulaFields As FormulaFieldDefinitions
            Get
                Return _formulaFields
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinitions
        Friend ReadOnly Items As New List(Of FormulaFieldDefinition)

        Default Public ReadOnly Property Item(name As String) As FormulaFieldDefinition
            Get
                Dim f = Items.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then
                    f = New FormulaFieldDefinition With {.Name = name}
                    Items.Add(f)
                End If
                Return f
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name As String
        ''' <summary>The formula: a string literal ('x' or "x"), a number or a boolean.</summary>
        Public Property Text As String

        ''' <summary>
        ''' The formula's value: a string literal gives its text (a doubled quote inside reads as
        ''' one); anything else is shown as written.
        ''' </summary>
        Friend ReadOnly Property Value As String
            Get
                ' Real Crystal Reports evaluates the formula, but this stub only unquotes a string
                ' literal. Text 'O''Neil' gives O'Neil, while "1 + 1" is shown as written, not
                ' computed.
                Dim t = If(Text, "").Trim()
                If t.Length >= 2 AndAlso (t(0) = "'"c OrElse t(0) = """"c) AndAlso t(t.Length - 1) = t(0) Then
                    Return t.Substring(1, t.Length - 2).Replace(t(0) & t(0), t(0))
                End If
                Return t
            End Get
        End Property
    End Class

    Public Class Subreports
        Friend ReadOnly Items As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(index As Integer) As ReportDocument
            Get
                While Items.Count <= index
                    Items.Add(New ReportDocument With {.Name = "Subreport" & Items.Count})
                End While
                Return Items(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As ReportDocument
            Get
                Dim r = Items.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If r Is Nothing Then
                    r = New ReportDocument With {.Name = name}
                    Items.Add(r)
                End If
                Return r
            End Get
        End Property
    End Class

    Public Class Database
        Private ReadOnly _tables As New Tables

        Public ReadOnly Property Tables As Tables
            Get
                Return _tables
            End Get
        End Property
    End Class

    Public Class Tables
        Friend ReadOnly Items As New List(Of Table)

        Default Public ReadOnly Property Item(index As Integer) As Table
            Get
                While Items.Count <= index
                    Items.Add(New Table With {.Name = "Table" & Items.Count})
                End While
                Return Items(index)
            End Get
        End Property
    End Class

    Public Class Table
        Public Property Name As String
        Friend Data As DataTable

        Public Sub SetDataSource(dataTable As DataTable)
            Data = dataTable
        End Sub
    End Class

    Public Class ReportDefinition
        Private ReadOnly _sections As New Sections

        Public ReadOnly Property Sections As Sections
            Get
                Return _sections
            End Get
        End Property
    End Class

    Public Class Sections
        Private ReadOnly Items As New List(Of Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                While Items.Count <= index
                    Items.Add(New Section With {.Name = "Section" & Items.Count})
                End While
                Return Items(index)
            End Get
        End Property
    End Class

    Public Class Section
        Public Property Name As String
    End Class

End Namespace
