/*
 * Holds a description and keywords for one standard category id.
 */
namespace BraraLin
{
    public class StandardCategoryDescr : EntityBase
    {
        public int StandardCategoryID { get; set; }
        public string Descr { get; set; }
        public string Keywords { get; set; }
    }
}
