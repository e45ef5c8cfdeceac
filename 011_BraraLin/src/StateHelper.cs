/*
 * Translates change states between the infrastructure ObjectState enum, Entity Framework's
 * EntityState and the DTO layer's ObjectStateEnum, using static switch methods overloaded on the
 * parameter type. Each direction is a separate method, and the mappings are not all symmetric, so
 * a round trip can change the value.
 */
using System;
using System.Data.Entity;
using BraraLin.Infrastructure;

namespace BraraLin
{
    public class StateHelper
    {
        /// <summary>
        /// Added, Modified and Deleted map by name; every other ObjectState value, including
        /// Unchanged, becomes EntityState.Unchanged.
        /// </summary>
        public static System.Data.Entity.EntityState ConvertState(ObjectState state)
        {
            switch (state)
            {
                case ObjectState.Added:
                    return System.Data.Entity.EntityState.Added;
                case ObjectState.Modified:
                    return System.Data.Entity.EntityState.Modified;
                case ObjectState.Deleted:
                    return System.Data.Entity.EntityState.Deleted;
                default:
                    return System.Data.Entity.EntityState.Unchanged;
            }
        }
        /// <summary>
        /// Detached and Unchanged both map to ObjectState.Unchanged, so EntityState.Detached passed
        /// through this method and then back through the other overload ends as
        /// EntityState.Unchanged.
        /// </summary>
        public static ObjectState ConvertState(System.Data.Entity.EntityState state)
        {
            switch (state)
            {
                case System.Data.Entity.EntityState.Detached:
                    return ObjectState.Unchanged;
                case System.Data.Entity.EntityState.Unchanged:
                    return ObjectState.Unchanged;
                case System.Data.Entity.EntityState.Added:
                    return ObjectState.Added;
                case System.Data.Entity.EntityState.Deleted:
                    return ObjectState.Deleted;
                case System.Data.Entity.EntityState.Modified:
                    return ObjectState.Modified;
                // Unlike the other three methods, an EntityState outside the five listed values
                // throws here instead of falling back to a default.
                default:
                    throw new ArgumentOutOfRangeException("state");
            }
        }

        /// <summary>
        /// Any DTO state other than Added, Modified or Deleted falls to ObjectState.Unchanged.
        /// </summary>
        public static ObjectState ConvertDtoState(Dto.DtoBase.ObjectStateEnum state)
        {
            switch (state)
            {
                case Dto.DtoBase.ObjectStateEnum.Added:
                    return ObjectState.Added;
                case Dto.DtoBase.ObjectStateEnum.Modified:
                    return ObjectState.Modified;
                case Dto.DtoBase.ObjectStateEnum.Deleted:
                    return ObjectState.Deleted;
                default:
                    return ObjectState.Unchanged;
            }
        }
        /// <summary>
        /// Mirrors the method above: ObjectState.Added becomes ObjectStateEnum.Added, which the
        /// other overload turns back into ObjectState.Added.
        /// </summary>
        public static Dto.DtoBase.ObjectStateEnum ConvertDtoState(ObjectState state)
        {
            switch (state)
            {
                case ObjectState.Added:
                    return Dto.DtoBase.ObjectStateEnum.Added;
                case ObjectState.Modified:
                    return Dto.DtoBase.ObjectStateEnum.Modified;
                case ObjectState.Deleted:
                    return Dto.DtoBase.ObjectStateEnum.Deleted;
                default:
                    return Dto.DtoBase.ObjectStateEnum.Unchanged;
            }
        }
    }
}
