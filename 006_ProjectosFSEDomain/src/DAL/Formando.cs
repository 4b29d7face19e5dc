/*
 * Holds one trainee row for OrmLite. The Fk_ properties carry ids of rows in other tables, and
 * int? marks references and values that may be absent. IsNew tells a row that has not been
 * inserted from a stored one. FormandoFactory reads and writes these objects, and the migration
 * adds the last four columns to an existing table.
 */
using ServiceStack.DataAnnotations;
using System;

namespace ProjectosFSE.Domain.DAL
{
    [Alias("Formando")]
    public class Formando
    {
        [Alias("Pk_FormandoFSE")]
        [PrimaryKey]
        [AutoIncrement]
        public int Id { get; set; }

        [Alias("Fk_Aluno")]
        public int? Fk_Aluno { get; set; }

        /// <summary>
        /// These are plain int, so an object whose reference was never set saves 0 for it rather
        /// than NULL.
        /// </summary>
        [Alias("Fk_TipoDocumentoIdentificacao")]
        public int Fk_TipoDocumentoIdentificacao { get; set; }

        [Alias("Fk_Habilitacoes")]
        public int Fk_Habilitacoes { get; set; }

        [Alias("Fk_EscalaoRendimento")]
        public int Fk_EscalaoRendimento { get; set; }

        [Alias("Fk_SituacaoEmprego")]
        public int Fk_SituacaoEmprego { get; set; }

        [Alias("Fk_SituacaoFormando")]
        public int Fk_SituacaoFormando { get; set; }

        [Alias("NumeroDocumentoIdentificacao")]
        public string NumeroDocumentoIdentificacao { get; set; }

        [Alias("AbrangidoASE")]
        public bool AbrangidoASE { get; set; }

        [Alias("Nome")]
        public string Nome { get; set; }

        /// <summary>
        /// Kept as text, not as a DateTime, so the value is stored exactly as given and no date
        /// parsing happens in this class.
        /// </summary>
        [Alias("DataNascimento")]
        public string DataNascimento { get; set; }

        [Alias("Sexo")]
        public string Sexo { get; set; }

        [Alias("Residencia")]
        public string Residencia { get; set; }

        [Alias("Telefone")]
        public string Telefone { get; set; }

        [Alias("Processo")]
        public int? Processo { get; set; }

        [Alias("Fk_Nacionalidade")]
        public int? Fk_Nacionalidade { get; set; }

        [Alias("CodigoPostal")]
        public string CodigoPostal { get; set; }

        [Alias("NIF")]
        public string NIF { get; set; }

        [Alias("Financiado")]
        public bool? Financiado { get; set; }

        [Alias("Fk_SituacaoMatricula")]
        public int? Fk_SituacaoMatricula { get; set; }

        [Alias("ContribuicaoSegSocial")]
        public int? ContribuicaoSegSocial { get; set; }

        [Alias("Email")]
        public string Email { get; set; }

        [Alias("NISS")]
        public string NISS { get; set; }

        [Alias("DataMatricula")]
        public DateTime? DataMatricula { get; set; }

        [Alias("NumPessoasAgregado")]
        public int? NumPessoasAgregado { get; set; }

        [Alias("DataSituacao")]
        public DateTime? DataSituacao { get; set; }

        [Alias("Value4Semanas")]
        public string Value4Semanas { get; set; }

        /// <summary>
        /// These four have no [Alias], so their columns take the property names; the migration adds
        /// them as nullable columns when they are missing.
        /// </summary>
        public string NIB { get; set; }
        public string IBAN { get; set; }
        public string SwiftBIC { get; set; }

        public string Observacoes { get; set; }

        /// <summary>
        /// An Id of 0 means the row was never inserted, since the identity column only gets its
        /// values from the database.
        /// </summary>
        public bool IsNew()
        {
            return Id == 0;
        }
    }

}
