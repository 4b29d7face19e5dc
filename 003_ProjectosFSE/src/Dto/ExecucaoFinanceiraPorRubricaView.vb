' Holds an approved amount and one accumulated amount for each of four years, tied to a rubrica
' and subRubrica, with a year count. Each value is kept in a private field behind a plain property
' with no checks. The constructor fills every field. Nothing ties numeroAnos to which year fields
' carry meaning: a row with numeroAnos 3 still holds a montanteAcumuladoAno4, which is 0 only if 0
' was passed.
Namespace Dto
Public Class ExecucaoFinanceiraPorRubricaView

    Private _idExecucaoFinanceiraPorRubrica As Integer
    ''' <summary>
    ''' The approved amount is never compared with the accumulated amounts here, so the year figures
    ''' may exceed it.
    ''' </summary>
    Private _montanteAprovado As Double
    ''' <summary>
    ''' The four year fields are independent. Nothing requires montanteAcumuladoAno2 to be at least
    ''' montanteAcumuladoAno1, nor derives one year from another.
    ''' </summary>
    Private _montanteAcumuladoAno1 As Double
    Private _montanteAcumuladoAno2 As Double
    Private _montanteAcumuladoAno3 As Double
    Private _montanteAcumuladoAno4 As Double

    Private _rubrica As String
    Private _subRubrica As String
    ''' <summary>
    ''' Any Integer is accepted, so 0 or 5 is stored as given even though only four year fields
    ''' exist.
    ''' </summary>
    Private _numeroAnos As Integer

    Public Property idExecucaoFinanceiraPorRubrica As Integer
        Get
            Return _idExecucaoFinanceiraPorRubrica
        End Get
        Set(value As Integer)
            _idExecucaoFinanceiraPorRubrica = value
        End Set
    End Property
    Public Property montanteAprovado As Double
        Get
            Return _montanteAprovado
        End Get
        Set(value As Double)
            _montanteAprovado = value
        End Set
    End Property

    Public Property montanteAcumuladoAno1 As Double
        Get
            Return _montanteAcumuladoAno1
        End Get
        Set(value As Double)
            _montanteAcumuladoAno1 = value
        End Set
    End Property
    Public Property montanteAcumuladoAno2 As Double
        Get
            Return _montanteAcumuladoAno2
        End Get
        Set(value As Double)
            _montanteAcumuladoAno2 = value
        End Set
    End Property
    Public Property montanteAcumuladoAno3 As Double
        Get
            Return _montanteAcumuladoAno3
        End Get
        Set(value As Double)
            _montanteAcumuladoAno3 = value
        End Set
    End Property

    Public Property montanteAcumuladoAno4 As Double
        Get
            Return _montanteAcumuladoAno4
        End Get
        Set(value As Double)
            _montanteAcumuladoAno4 = value
        End Set
    End Property

    Public Property rubrica As String
        Get
            Return _rubrica
        End Get
        Set(value As String)
            _rubrica = value
        End Set
    End Property
    Public Property subRubrica As String
        Get
            Return _subRubrica
        End Get
        Set(value As String)
            _subRubrica = value
        End Set
    End Property
    Public Property numeroAnos As Integer
        Get
            Return _numeroAnos
        End Get
        Set(value As Integer)
            _numeroAnos = value
        End Set
    End Property

    ''' <summary>
    ''' The parameters Rubrica and SubRubrica match the properties apart from letter case, and VB
    ''' ignores case. Inside this constructor they hide the properties, which is why the assignments
    ''' below target the underscore fields. The four year amounts are adjacent Doubles, so passing
    ''' them out of order compiles silently.
    ''' </summary>
    Public Sub New(ByVal idExecucaoFinanceiraPorRubrica As Integer, ByVal Aprovado As Double, ByVal AcumuladoAno1 As Double,
                   ByVal AcumuladoAno2 As Double, ByVal AcumuladoAno3 As Double, ByVal AcumuladoAno4 As Double, ByVal Rubrica As String, ByVal SubRubrica As String,
                   ByVal nAnos As Integer)

        Me._idExecucaoFinanceiraPorRubrica = idExecucaoFinanceiraPorRubrica
        Me._montanteAprovado = Aprovado
        Me._montanteAcumuladoAno1 = AcumuladoAno1
        Me._montanteAcumuladoAno2 = AcumuladoAno2
        Me._montanteAcumuladoAno3 = AcumuladoAno3
        Me._montanteAcumuladoAno4 = AcumuladoAno4
        Me._rubrica = Rubrica
        Me._subRubrica = SubRubrica
        Me._numeroAnos = nAnos

    End Sub

End Class
End Namespace
