/*
 * Wraps OrmLite reads and writes of Formando rows; each method opens and disposes its own
 * connection from DbFactory.Get.
 */
using ProjectosFSE.Domain.DAL;
using ServiceStack.DataAnnotations;
using ServiceStack.OrmLite;
using System.Collections.Generic;
using System.Data;
using System.Linq;

namespace ProjectosFSE.Domain.Factorys
{
    public class FormandoFactory
    {
        /// <summary>
        /// Returns null when no row has that id.
        /// </summary>
        public static Formando GetById(int id)
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
                return dbCon.FirstOrDefault<Formando>(x => x.Id == id);
        }

        /// <summary>
        /// OrmLite turns the Contains call in the predicate into an SQL IN over the given ids; ids
        /// that match no row are simply absent from the result.
        /// </summary>
        public static List<Formando> GetByIds(List<int> ids)
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
                return dbCon.Select<Formando>(x => ids.Contains(x.Id));
        }

        /// <summary>
        /// Processo is not a key, so when several rows match only the first is returned, and null
        /// when none match.
        /// </summary>
        public static Formando GetByPrcesso(int processo)
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
                return dbCon.FirstOrDefault<Formando>(x => x.Processo == processo);
        }

        public static Formando Save(Formando t)
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
            {
                dbCon.Save(t);
                if (t.IsNew())
                    t.Id = (int)dbCon.GetLastInsertId();
            }
            return t;
        }

        /// <summary>
        /// Unlike the single-object Save, this method does no id read-back.
        /// </summary>
        public static void Save(List<Formando> t)
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
            {
                dbCon.SaveAll(t);
            }
        }

        public static void Delete(int id)
        {
            using (IDbConnection dbCon = DbFactory.Get.OpenDbConnection())
                dbCon.Delete<Formando>(x => x.Id == id);
        }
    }
}
