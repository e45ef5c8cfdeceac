/*
 * Attaches free-text Notes to a profile; its ProfileID is a plain int, unlike every other
 * ProfileID in these files.
 */
namespace BraraLin
{
    public class ProfileNote : EntityBase
    {
        public int NoteID { get; set; }
        public int ProfileID { get; set; }
        public string Notes { get; set; }
    
        public virtual Profile Profile { get; set; }
    }
}
