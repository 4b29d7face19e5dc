' Copies a student's NIB, SWIFT/BIC and IBAN between the IdentAluno record loaded by id and the
' plain NIBData carrier.
Imports InovarDal.DALIDENT

Namespace DAL
Public Class NIBService

    Public Class NIBData
        Public Property NIB As String
        Public Property SWIFT As String
        Public Property IBAN As String
    End Class

    ''' <summary>
    ''' Overwrites all three fields from d, even those left as Nothing, then saves the record.
    ''' </summary>
    Public Shared Sub SetNIB(idAluno As Integer, d As NIBData)
        Dim aluno As New IdentAluno(idAluno)

        aluno.Nib = d.NIB
        aluno.Swift_Bic = d.SWIFT
        aluno.Iban = d.IBAN

        aluno.Save()
    End Sub

    Public Shared Function GetNIB(idAluno As Integer) As NIBData
        Dim aluno As New IdentAluno(idAluno)

        Dim result As New NIBData

        result.NIB = aluno.Nib
        result.SWIFT = aluno.Swift_Bic
        result.IBAN = aluno.Iban

        Return result
    End Function

End Class
End Namespace
