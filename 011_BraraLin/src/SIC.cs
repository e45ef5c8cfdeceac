/*
 * Holds a code and its description as two strings on an EntityBase entity.
 */
namespace BraraLin
{
    public class SIC : EntityBase
    {
        public string SIC1 { get; set; }
        public string SICDescr { get; set; }
    }
}
