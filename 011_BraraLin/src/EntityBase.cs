/*
 * Gives every entity class the ObjectState flag that DataContext reads before saving.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    public abstract class EntityBase : IObjectState
    {
        public ObjectState ObjectState { get; set; }
    }
}
