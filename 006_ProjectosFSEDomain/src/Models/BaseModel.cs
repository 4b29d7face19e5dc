/*
 * Base for models with an identity primary key; an Id of 0 means the row is not yet inserted.
 */
using ServiceStack.DataAnnotations;

namespace ProjectosFSE.Domain.Models
{
    public class BaseModel
    {

        [PrimaryKey]
        [AutoIncrement]
        public int Id { get; set; }

        public bool IsNew()
        {
            return Id == 0;
        }
    }

}
