/*
 * Holds one code and its description, keyed by ID, with no links.
 */
namespace BraraLin
{
    public partial class NAICSCode : EntityBase
    {
        public int ID { get; set; }
        public string NAICSCode1 { get; set; }
        public string Descr { get; set; }
    }
}
