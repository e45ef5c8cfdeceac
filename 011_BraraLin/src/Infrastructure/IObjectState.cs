/*
 * Lets types expose a change state; if never set, the enum reads Unchanged.
 */
namespace BraraLin.Infrastructure
{
    public interface IObjectState
    {
        ObjectState ObjectState { get; set; }
    }

    public enum ObjectState
    {
        Unchanged,
        Added,
        Modified,
        Deleted
    }
}
