/*
 * On one connection, adds the header image column to the settings table and the bank and notes
 * columns to the trainee table. Each step skips a column that already exists, so Run can be
 * repeated.
 */
using ProjectosFSE.Domain.DAL;
using ServiceStack.OrmLite;
using System.Data;

namespace ProjectosFSE.Domain.Migration
{
    public class Migration_20251017
    {
        public static void Run()
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
            {
                dbCon.AddColumnIfNotExists<Configuracao>(x => x.ImgCabecalho);

                dbCon.AddColumnIfNotExists<Formando>(x => x.NIB);
                dbCon.AddColumnIfNotExists<Formando>(x => x.IBAN);
                dbCon.AddColumnIfNotExists<Formando>(x => x.SwiftBIC);
                dbCon.AddColumnIfNotExists<Formando>(x => x.Observacoes);

            }
        }
    }
}
