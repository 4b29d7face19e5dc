/*
 * Reads and writes the settings row: Get loads every row and returns the first one, or null when
 * the table is empty, and Save writes through OrmLite's Save.
 */
using ProjectosFSE.Domain.DAL;
using ServiceStack.DataAnnotations;
using ServiceStack.OrmLite;
using System.Data;
using System.Linq;

namespace ProjectosFSE.Domain.Factorys
{
    public class ConfiguracoesFactory
    {
        public static Configuracao Get()
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
                return dbCon.Select<Configuracao>().FirstOrDefault();
        }

        public static Configuracao Save(Configuracao t)
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
            {
                dbCon.Save(t);
                // If Id is still 0 after Save, it is read back with GetLastInsertId on the same
                // connection, before that connection closes.
                if (t.IsNew())
                    t.Id = (int)dbCon.GetLastInsertId();
            }
            return t;
        }
    }
}
