/*
 * Maps one row of application settings to properties through OrmLite attributes. Each [Alias]
 * binds a property to its column, and the primary key is an identity value that the database
 * assigns. IsNew reports whether the row has been written yet. The bool? properties read a NULL
 * column as null rather than false.
 */
using ServiceStack.DataAnnotations;
using System;

namespace ProjectosFSE.Domain.DAL
{
    [Alias("Configuracao")]
    public class Configuracao
    {
        /// <summary>
        /// Stays 0 until the database assigns a value on insert; IsNew and the factories' Save
        /// methods depend on that.
        /// </summary>
        [Alias("Pk_Configuracao")]
        [PrimaryKey]
        [AutoIncrement]
        public int Id { get; set; }

        [Alias("TemProfissional")]
        public bool TemProfissional { get; set; }

        [Alias("TemGestRecContEsc")]
        public bool TemGestRecContEsc { get; set; }

        [Alias("TemCEF")]
        public bool TemCEF { get; set; }

        [Alias("SenhasMarcadas")]
        public bool? SenhasMarcadas { get; set; }

        [Alias("UsaContabPessoal")]
        public bool? UsaContabPessoal { get; set; }

        [Alias("JaImportouGestContEscContab")]
        public bool? JaImportouGestContEscContab { get; set; }

        [Alias("SincHorasNaoLectivas")]
        public bool? SincHorasNaoLectivas { get; set; }

        [Alias("IncluirFaltasRecuperadas")]
        public bool? IncluirFaltasRecuperadas { get; set; }

        [Alias("EnderecoSIGE")]
        public string EnderecoSIGE { get; set; }

        [Alias("IncluirSumariosFCT")]
        public bool? IncluirSumariosFCT { get; set; }

        [Alias("RecuperacaoPelaDataDaFalta")]
        public bool? RecuperacaoPelaDataDaFalta { get; set; }

        [Alias("ConfigExportacao")]
        public string ConfigExportacao { get; set; }

        [Alias("NumeroPessoasInativasAgregado")]
        public bool? NumeroPessoasInativasAgregado { get; set; }

        [Alias("IBAN")]
        public string IBAN { get; set; }

        [Alias("BICSWIFT")]
        public string BICSWIFT { get; set; }

        [Alias("ReferenciaEscola")]
        public string ReferenciaEscola { get; set; }

        [Alias("DataParaTransferencia")]
        public DateTime? DataParaTransferencia { get; set; }
        [Alias("CodigoDGT")]
        public string CodigoDGT { get; set; }

        [Alias("NumeroFicheiro")]
        public string NumeroFicheiro { get; set; }

        /// <summary>
        /// These two have no [Alias], so they map to columns named after the properties; a byte[]
        /// holds the raw image bytes, or null when the column is NULL.
        /// </summary>
        public byte[] ImgCabecalho { get; set; }
        public byte[] ImgCabecalhoLandscape { get; set; }
        public bool IsNew()
        {
            return Id == 0;
        }
    }
}
