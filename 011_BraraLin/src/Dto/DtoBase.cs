/*
 * Gives derived classes a change state; if never set, it reads Added, because Added is zero.
 */
namespace BraraLin.Dto
{
    public class DtoBase
    {
        public enum ObjectStateEnum
        {
            Added = 0,
            Modified = 1,
            Deleted = 2,
            Hidden = 3,
            Unchanged = 4
        }

        public ObjectStateEnum ObjectState { get; set; }
    }
}
