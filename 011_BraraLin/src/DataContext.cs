/*
 * Wraps an Entity Framework 6 DbContext so that each entity carries its own ObjectState flag, and
 * that flag decides what is written on save. Insert, Update and Delete set both the flag and the
 * EF entry state. SaveChanges first copies each tracked entity's flag onto its EF entry and clamps
 * DateTime values into the SQL Server datetime range. It then saves, then copies EF state back
 * onto the flags and rewrites the first key property. Key lookups go through EntityKeyHelper and
 * use only the first key value. One stored DbTransaction backs BeginTransaction,
 * CommitTransaction, RollbackTransaction and IsInTransaction, so BeginTransaction has to come
 * first.
 */
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Data.Entity;
using System.Data.Entity.Core.Objects;
using System.Data.Entity.Infrastructure;
using System.Data.Entity.Validation;
using System.Linq;
using System.Data.SqlTypes;
using BraraLin.Infrastructure;
using Belbenix_Ext;

namespace BraraLin
{
    /// <summary>
    /// Every tracked entity must implement IObjectState. SaveChanges, SyncObjectState, Insert,
    /// Update and Delete all cast entities to that interface, so any other type throws
    /// InvalidCastException.
    /// </summary>
    [Obsolete("This project has been depreciated.  The supported project lives at https://code.example/conversion/commits/main", false)]
    public class DataContext : DbContext
    {
        /// <summary>
        /// Set once per context instance and exposed through InstanceId so separate contexts can be
        /// told apart.
        /// </summary>
        private readonly Guid _instanceId;
        /// <summary>
        /// Holds the underlying ADO.NET transaction from BeginTransaction and is null until then.
        /// IsInTransaction reports whether this field is non-null.
        /// </summary>
        private DbTransaction _transaction = null;
        /// <summary>
        /// Copied from the live connection in the constructor, so it holds the resolved connection
        /// string even when a configuration name was passed in.
        /// </summary>
        private readonly string _connectionString = "";
        private readonly string _nameOrConnectionString = "";
        private bool _isInTransaction = false;

        public DataContext(string nameOrConnectionString)
            : base(nameOrConnectionString)
        {

            _instanceId = Guid.NewGuid();

            // With proxy creation turned off, lazy loading has nothing to act on. Virtual
            // navigation properties are therefore filled only with related rows the context has
            // loaded, for example through Include or Load.
            Configuration.LazyLoadingEnabled = true;
            // Loaded entities are plain instances of the entity classes. This is why
            // GetType().Name in GetChangedEntityPrimaryKeys gives the real class name.
            Configuration.ProxyCreationEnabled = false;

            // Read after base construction, by which point the connection has been resolved from
            // the name or string.
            _connectionString = Database.Connection.ConnectionString;
            _nameOrConnectionString = nameOrConnectionString;

        }

        public Guid InstanceId
        {
            get { return _instanceId; }
        }

        /// <summary>
        /// Returns base.Set&lt;T&gt;() typed as IDbSet&lt;T&gt;; Refresh uses it to call Find.
        /// </summary>
        public IDbSet<T> GetEntitySet<T>() where T : class
        {
            DbSet<T> dbSet = base.Set<T>();

            return dbSet;
        }

        /// <summary>
        /// The order of steps matters. base.SaveChanges acts on EF entry states, and
        /// SyncObjectsStatePreCommit overwrites those states from each entity's ObjectState, so it
        /// must run first. SyncObjectsStatePostCommit then copies the post-save states back, so an
        /// entity saved as Added ends with its flag converted from EntityState.Unchanged.
        /// </summary>
        public override int SaveChanges()
        {
            try
            {
                SyncObjectsStatePreCommit();
                var changesAsInt = base.SaveChanges();
                SyncObjectsStatePostCommit();

                return changesAsInt;
            }
            catch (DbEntityValidationException ex)
            {
                // HandleValidationException always throws, so a validation failure reaches the
                // caller as a new DbEntityValidationException rather than as a return value.
                HandleValidationException(ex);
            }
            catch (Exception ex)
            {
                throw ex;
            }

            return 0;
        }

        /// <summary>
        /// Always throws. It builds a DbEntityValidationException whose message joins every
        /// validation error message with "; " and keeps the original EntityValidationErrors. For
        /// example, the errors "Name is required" and "Code too long" produce the message "Name is
        /// required; Code too long".
        /// </summary>
        public void HandleValidationException(DbEntityValidationException ex)
        {

            var list = ex.EntityValidationErrors.SelectMany(x => x.ValidationErrors).Select(x => x.ErrorMessage).ToList();

            var errorString = string.Join("; ", list);

            var newMessage = "";
            // When the exception has no per-property errors, the original exception message is
            // kept rather than an empty string.
            if (list.Any())
            {
                newMessage = string.Join("; ", list);
            }
            else
            {
                newMessage = ex.Message;
            }

            throw new DbEntityValidationException(newMessage, ex.EntityValidationErrors);
        }

        /// <summary>
        /// Public entry point to GetChangedEntityPrimaryKeys, which also writes key values back
        /// onto the tracked entities.
        /// </summary>
        public Dictionary<string, object> GetPrimaryKeys()
        {
            return GetChangedEntityPrimaryKeys();
        }

        /// <summary>
        /// Sets one entity's EF entry state from its own ObjectState outside SaveChanges. Setting
        /// State on the entry of an untracked entity also attaches that entity to the context.
        /// </summary>
        public void SyncObjectState(object entity)
        {
            Entry(entity).State = StateHelper.ConvertState(((IObjectState)entity).ObjectState);
        }

        /// <summary>
        /// Adds the entity and marks both its EF entry and its ObjectState as Added. The flag must
        /// be set because SyncObjectsStatePreCommit resets the EF state from it on save.
        /// </summary>
        public void Insert<TEntity>(TEntity entity) where TEntity : class
        {
            // Runs before Add so the object that becomes tracked already has its null values and
            // zero foreign keys normalised.
            ConvertNonKeyNullFieldsToDefault<TEntity>(entity);
            Set<TEntity>().Add(entity);
            DbEntityEntry<TEntity> dbEntityEntry = base.Entry<TEntity>(entity);
            ((IObjectState)dbEntityEntry.Entity).ObjectState = ObjectState.Added;
            dbEntityEntry.State = EntityState.Added;
        }

        /// <summary>
        /// Copies the passed entity's values onto the instance found by the first key value, then
        /// marks that instance Modified; the passed object itself stays untracked. If the key is
        /// null or no row is found, nothing happens and no error is raised.
        /// </summary>
        public void Update<TEntity>(TEntity entity) where TEntity : class
        {
            ConvertNonKeyNullFieldsToDefault<TEntity>(entity);
            var primaryKeyValue = GetPrimaryKeyValue(entity);
            if (primaryKeyValue != null)
            {
                // Find returns the context's tracked instance when there is one; otherwise it
                // queries the database and attaches the row it loads.
                TEntity val = Set<TEntity>().Find(primaryKeyValue);
                if (val != null)
                {
                    DbEntityEntry<TEntity> dbEntityEntry = base.Entry<TEntity>(val);
                    Set<TEntity>().Attach(dbEntityEntry.Entity);
                    // SetValues copies properties matched by name from the passed object;
                    // navigation properties are not copied.
                    dbEntityEntry.CurrentValues.SetValues(entity);
                    ((IObjectState)dbEntityEntry.Entity).ObjectState = ObjectState.Modified;
                    dbEntityEntry.State = EntityState.Modified;
                }
            }
        }

        /// <summary>
        /// Uses the same lookup as Update, but marks the found instance Deleted after copying the
        /// passed values onto it. A null key or a missing row is ignored without error.
        /// </summary>
        public void Delete<TEntity>(TEntity entity) where TEntity : class
        {
            var primaryKeyValue = GetPrimaryKeyValue(entity);
            if (primaryKeyValue != null)
            {
                TEntity val = Set<TEntity>().Find(primaryKeyValue);
                if (val != null)
                {
                    DbEntityEntry<TEntity> dbEntityEntry = base.Entry<TEntity>(val);
                    Set<TEntity>().Attach(dbEntityEntry.Entity);
                    dbEntityEntry.CurrentValues.SetValues(entity);
                    ((IObjectState)dbEntityEntry.Entity).ObjectState = ObjectState.Deleted;
                    dbEntityEntry.State = EntityState.Deleted;
                }
            }
        }

        /// <summary>
        /// Runs at the start of SaveChanges over every tracked entry. It replaces each EF state
        /// with the converted ObjectState. For entries that are not being deleted, it then clamps
        /// every DateTime value into SqlDateTime's range, which is what SQL Server's datetime type
        /// can store. For example, an unset DateTime (DateTime.MinValue) is replaced with
        /// SqlDateTime.MinValue.Value.
        /// </summary>
        private void SyncObjectsStatePreCommit()
        {
            foreach (DbEntityEntry entry in ChangeTracker.Entries())
            {
                entry.State = StateHelper.ConvertState(((IObjectState)entry.Entity).ObjectState);

                if (entry.State != EntityState.Deleted)
                {
                    var currentValues = entry.CurrentValues;

                    foreach (var propertyName in currentValues.PropertyNames)
                    {
                        var currentPropertyValue = currentValues[propertyName];
                        // A null Nullable<DateTime> fails this test and stays null. A
                        // Nullable<DateTime> that has a value is boxed as a DateTime and gets
                        // checked.
                        if (currentPropertyValue is DateTime)
                        {
                            var ourDateTime = (DateTime)currentPropertyValue;

                            if (ourDateTime < SqlDateTime.MinValue.Value)
                            {
                                currentValues[propertyName] = SqlDateTime.MinValue.Value;
                            }
                            else if (ourDateTime > SqlDateTime.MaxValue.Value)
                            {
                                currentValues[propertyName] = SqlDateTime.MaxValue.Value;
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Runs after a successful base.SaveChanges. By then, saved Added and Modified entries are
        /// Unchanged and Deleted ones are no longer tracked, so each remaining entity gets its
        /// ObjectState converted from its post-save EF state. It then writes the first value from
        /// EntityKeyHelper.GetKeys into the property named by the first key name. Entities with no
        /// key names are skipped.
        /// </summary>
        public void SyncObjectsStatePostCommit()
        {
            foreach (DbEntityEntry dbEntityEntry in ChangeTracker.Entries())
            {
                EntityKeyHelper entityKeysHelper = new EntityKeyHelper();

                if (dbEntityEntry.Entity != null)
                {
                    ((IObjectState)dbEntityEntry.Entity).ObjectState = StateHelper.ConvertState(dbEntityEntry.State);
                    var primaryKeyValue = GetPrimaryKeyValue(dbEntityEntry.Entity);
                    var keyNames = entityKeysHelper.GetKeyNames(dbEntityEntry.Entity, this);

                    if (primaryKeyValue != null)
                    {
                        var entityType = dbEntityEntry.Entity.GetType();
                        if (keyNames.Any())
                        {
                            var keyName = keyNames[0];
                            entityType.GetProperty(keyName).SetValue(dbEntityEntry.Entity, primaryKeyValue, null);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Collects the first key value of every tracked entry, whatever its state, keyed by the
        /// entity class's short name. It also writes that value back into the first key property,
        /// as SyncObjectsStatePostCommit does. Entries whose key value is null are left out; an int
        /// key of 0 is boxed rather than null, so it is included. Because the dictionary is keyed
        /// by type name, a second tracked entity of the same class makes Add throw
        /// ArgumentException.
        /// </summary>
        private Dictionary<string, object> GetChangedEntityPrimaryKeys()
        {
            EntityKeyHelper entityKeysHelper = new EntityKeyHelper();
            var changedEntityPrimaryKeys = new Dictionary<string, object>();

            foreach (DbEntityEntry dbEntityEntry in ChangeTracker.Entries())
            {
                if (dbEntityEntry.Entity != null)
                {
                    var primaryKeyValue = GetPrimaryKeyValue(dbEntityEntry.Entity);

                    if (primaryKeyValue != null)
                    {
                        var entityType = dbEntityEntry.Entity.GetType();
                        var keyNames = entityKeysHelper.GetKeyNames(dbEntityEntry.Entity, this);
                        if (keyNames.Any())
                        {
                            var keyName = keyNames[0];
                            entityType.GetProperty(keyName).SetValue(dbEntityEntry.Entity, primaryKeyValue, null);
                        }

                        changedEntityPrimaryKeys.Add(entityType.Name, primaryKeyValue);
                    }
                }
            }

            return changedEntityPrimaryKeys;
        }

        /// <summary>
        /// Returns the first element of EntityKeyHelper.GetKeys, or null for a null entity or an
        /// empty key array. Later values of a composite key are ignored, and every Find in this
        /// class uses only this one value.
        /// </summary>
        public object GetPrimaryKeyValue<TEntity>(TEntity entity) where TEntity : class
        {
            object obj = null;
            var entityClass = entity;
            if (entityClass != null)
            {
                Type entityType = entityClass.GetType();
                var entityKeysHelper = new EntityKeyHelper();
                var keys = entityKeysHelper.GetKeys(entityClass, this);

                if (keys.Length > 0)
                    obj = keys[0];
            }

            return obj;
        }

        /// <summary>
        /// Runs ConvertNullPropertyValuesToDefault on the whole entity first. Then, for each
        /// property that EntityKeyHelper reports as a foreign key and whose type is int?, it turns
        /// a value of 0 into null. A null value stays null, because Convert.ToInt32 of a null
        /// object is 0 and the property is set to null again. Foreign keys of any other type are
        /// left unchanged.
        /// </summary>
        private void ConvertNonKeyNullFieldsToDefault<TEntity>(TEntity entity) where TEntity : class
        {
            EntityKeyHelper entityKeysHelper = new EntityKeyHelper();
            var foreignKeyNames = entityKeysHelper.GetForeignKeyNames(entity, this);

            entity.ConvertNullPropertyValuesToDefault();

            foreach (var foreignKeyName in foreignKeyNames)
            {
                Type pType = entity.GetPropertyType(foreignKeyName);

                if (pType == typeof(int?))
                {
                    var value = entity.GetPropertyValue<TEntity>(foreignKeyName);
                    if (Convert.ToInt32(value) == 0)
                    {
                        entity.SetPropertyValue(foreignKeyName, null);
                    }
                }
            }
        }

        /// <summary>
        /// Returns true when Find locates the first key value, whether among tracked entities or by
        /// querying the database. In the second case Find attaches the loaded row, so calling this
        /// can add to what the context tracks.
        /// </summary>
        public bool IsAttached<TEntity>(TEntity entity) where TEntity : class
        {
            var retVal = false;

            var primaryKeyValue = GetPrimaryKeyValue(entity);
            if (primaryKeyValue != null)
            {
                if (Set<TEntity>().Find(primaryKeyValue) != null)
                {
                    retVal = true;
                }
            }

            return retVal;
        }

        /// <summary>
        /// Returns the tracked instance that shares the entity's first key value, or null. This
        /// Find is answered from the context, because the Find inside IsAttached has already
        /// attached any row it loaded.
        /// </summary>
        public TEntity GetAttached<TEntity>(TEntity entity) where TEntity : class
        {
            TEntity attachedEntity = null;

            if (IsAttached(entity))
            {
                var primaryKeyValue = GetPrimaryKeyValue(entity);
                if (primaryKeyValue != null)
                {
                    attachedEntity = Set<TEntity>().Find(primaryKeyValue);
                    return attachedEntity;
                }

                return null;
            }

            return null;
        }

        public string GetConnectionString()
        {
            return _connectionString;
        }

        /// <summary>
        /// Starts a ReadCommitted transaction on the context's connection and keeps only its
        /// underlying DbTransaction. CommitTransaction and RollbackTransaction use that field, so
        /// calling either before this method throws NullReferenceException.
        /// </summary>
        public void BeginTransaction()
        {
            _transaction = (Database.BeginTransaction(IsolationLevel.ReadCommitted).UnderlyingTransaction);
            _isInTransaction = true;
        }

        /// <summary>
        /// Returns the stored DbTransaction as IDisposable, or null before BeginTransaction has
        /// been called.
        /// </summary>
        public IDisposable GetCurrentTransaction()
        {
            return _transaction;
        }

        /// <summary>
        /// Enlists this context in a transaction started elsewhere, such as one obtained from
        /// another DataContext's GetCurrentTransaction. A DbContextTransaction is unwrapped to its
        /// DbTransaction; any other type, including null, throws NotSupportedException. The
        /// transaction is not stored in _transaction.
        /// </summary>
        public void UseTransaction(object transaction)
        {
            if (transaction is DbTransaction)
            {
                var t = (DbTransaction)transaction;
                Database.UseTransaction(t);
            }
            else if (transaction is DbContextTransaction)
            {
                var t = (DbContextTransaction)transaction;
                Database.UseTransaction(t.UnderlyingTransaction);
            }
            else
            {
                throw new NotSupportedException("This only currently supported transation type is a DbTransaction or a DbContextTransaction");
            }
        }

        /// <summary>
        /// Checks only the field set by BeginTransaction. A transaction joined through
        /// UseTransaction reads as false, and since CommitTransaction and RollbackTransaction leave
        /// the field set, the result stays true after either of them.
        /// </summary>
        public bool IsInTransaction()
        {
            var retVal = _transaction != null;

            return retVal;
        }

        public void CommitTransaction()
        {
            _transaction.Commit();
            _isInTransaction = false;
        }

        public void RollbackTransaction()
        {
            _transaction.Rollback();
        }

        /// <summary>
        /// Detaches the passed instance and reloads its row by the first key value. Because that
        /// instance is no longer tracked, Find queries the database and tracks a newly built
        /// instance, which GetAttached can return; the passed object is not updated.
        /// ObjectContext.Detach requires that the object be tracked by this context.
        /// </summary>
        public void Refresh<TEntity>(TEntity entity) where TEntity : class
        {
            var primaryKeyValue = GetPrimaryKeyValue(entity);
            if (primaryKeyValue != null)
            {
                var objContext = ((IObjectContextAdapter)this).ObjectContext;
                objContext.Detach(entity);
                IDbSet<TEntity> entitySet = GetEntitySet<TEntity>();
                entitySet.Find(primaryKeyValue);
            }
        }
    }
}
