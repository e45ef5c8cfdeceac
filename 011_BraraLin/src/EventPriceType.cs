/*
 * Declares only two strings, EventPriceType1 and Descr, and no references or collections.
 */
namespace BraraLin
{
    public class EventPriceType : EntityBase
    {
        public string EventPriceType1 { get; set; }
        public string Descr { get; set; }
    }
}
