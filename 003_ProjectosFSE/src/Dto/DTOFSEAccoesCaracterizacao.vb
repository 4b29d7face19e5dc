' Stores per-subject values as private fields, each exposed through a plain property with no
' validation, so any Double is accepted, negatives included. The constructor fills the subject id
' and the Normal and Desdobrado values for years 1 to 3. It has no parameter for the fourth year,
' so NormalAno4 can only be filled by assigning the property after construction.
Namespace Dto
''' <summary>
''' Normal and Desdobrado values of one subject for school years 1 to 3, and the normal value of a
''' fourth year.
''' </summary>
Public Class DTOFSEAccoesCaracterizacao

        Private _Pk_Disciplina As Integer
        Private _NormalAno1 As Double
        Private _DesdobradoAno1 As Double
        Private _NormalAno2 As Double
        Private _DesdobradoAno2 As Double
        Private _NormalAno3 As Double
        Private _DesdobradoAno3 As Double
        ''' <summary>
        ''' The constructor never sets this field, so it stays at 0 until NormalAno4 is assigned. A
        ''' stored 0 therefore cannot be told apart from a value that was never set.
        ''' </summary>
        Private _NormalAno4 As Double

        Public Property Pk_Disciplina As Integer
            Get
                Return _Pk_Disciplina
            End Get
            Set(value As Integer)
                _Pk_Disciplina = value
            End Set
        End Property

        Public Property NormalAno1 As Double
            Get
                Return _NormalAno1
            End Get
            Set(value As Double)
                _NormalAno1 = value
            End Set
        End Property

        Public Property DesdobradoAno1 As Double
            Get
                Return _DesdobradoAno1
            End Get
            Set(value As Double)
                _DesdobradoAno1 = value
            End Set
        End Property

        Public Property NormalAno2 As Double
            Get
                Return _NormalAno2
            End Get
            Set(value As Double)
                _NormalAno2 = value
            End Set
        End Property

        Public Property DesdobradoAno2 As Double
            Get
                Return _DesdobradoAno2
            End Get
            Set(value As Double)
                _DesdobradoAno2 = value
            End Set
        End Property

        Public Property NormalAno3 As Double
            Get
                Return _NormalAno3
            End Get
            Set(value As Double)
                _NormalAno3 = value
            End Set
        End Property

        Public Property DesdobradoAno3 As Double
            Get
                Return _DesdobradoAno3
            End Get
            Set(value As Double)
                _DesdobradoAno3 = value
            End Set
        End Property

        ''' <summary>
        ''' This setter is the only way the fourth-year value gets filled. No Desdobrado counterpart
        ''' exists for year four, either as a field or as a property.
        ''' </summary>
        Public Property NormalAno4 As Double
            Get
                Return _NormalAno4
            End Get
            Set(value As Double)
                _NormalAno4 = value
            End Set
        End Property

        ''' <summary>
        ''' The parameters alternate Normal then Desdobrado for each year. All six are Doubles, so
        ''' passing two values in the wrong order compiles without complaint and swaps them.
        ''' </summary>
        Public Sub New(ByVal idDisciplina As Integer, ByVal Normal1Ano As Double, ByVal Desdobrado1Ano As Double,
                       ByVal Normal2Ano As Double, ByVal Desdobrado2Ano As Double, ByVal Normal3Ano As Double, ByVal Desdobrado3Ano As Double)

            Me._Pk_Disciplina = idDisciplina
            Me._NormalAno1 = Normal1Ano
            Me._DesdobradoAno1 = Desdobrado1Ano
            Me._NormalAno2 = Normal2Ano
            Me._DesdobradoAno2 = Desdobrado2Ano
            Me._NormalAno3 = Normal3Ano
            Me._DesdobradoAno3 = Desdobrado3Ano

        End Sub


End Class
End Namespace
