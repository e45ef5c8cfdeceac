/*
 * Contract for entity clients keyed by TID: list, fetch, create returning an int, update, delete.
 */
using System.Collections.Generic;

namespace SyvaLio
{
    public interface IEntityClient<TID, TEntity>
    {
        IEnumerable<TEntity> Get();
        TEntity Get(TID id);
        int Post(TEntity entity);
        void Put(TID id, TEntity entity);
        void Delete(TID id);
    }
}
