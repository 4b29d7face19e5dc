' Auto-property bag for one subject within a curricular offering. It holds approved, entered and
' delivered hours split into normal and the other category, for year 1, year 2 and in total. There
' is no constructor, so every number starts at 0 and each string at Nothing until it is set.
Namespace Dto
Public Class DisciplinaView

    Public Property idDisciplina() As Integer
    Public Property idOfertaCurricular() As Integer
    Public Property HorasFct() As Integer
    Public Property NomeDisciplina() As String
    Public Property DisciplinaTeoricaOuPratica() As String

    Public Property HorasNormalAprovadas() As Integer
    Public Property HorasDesdAprovadas() As Integer
    Public Property HorasNormalInseridasProfissional() As Integer
    Public Property HorasDesdInseridasProfissional() As Integer
    Public Property HorasNormalRealizadasAno1() As Integer
    Public Property HorasDesdRealizadasAno1() As Integer
    Public Property HorasNormalRealizadasAno2() As Integer
    Public Property HorasDesdRealizadasAno2() As Integer
    ''' <summary>
    ''' The totals are stored separately. Nothing here adds the year 1 and year 2 values, so for 30
    ''' + 20 the total reads 50 only if the caller sets it.
    ''' </summary>
    Public Property HorasNormalRealizadasTotal() As Integer
    Public Property HorasDesdRealizadasTotal() As Integer
    Public Property Oficial() As Boolean

End Class
End Namespace
