/*
 * Classifies a Type as primitive-like by checking it against a fixed list built once when the
 * class is first used. The list holds string, the date and time types, decimal, int, the base Enum
 * type and the nullable forms of the numeric, char, bool and date and time structs.
 * IsPrimitiveOrPseudoPrimitive adds the runtime's own IsPrimitive check so that non-nullable
 * built-in numerics outside the list are also accepted.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace Belbenix_Ext
{
    public static class TypeExt
    {
        /// <summary>
        /// Built once in the static initializer and only read afterwards.
        /// </summary>
        private static readonly List<Type> _pseudoPrimativeList = getPrimitiveTypes();

        private static List<Type> getPrimitiveTypes()
        {
            var newList = new List<Type>();
            newList.Add(typeof(Enum));
            newList.Add(typeof(String));
            newList.Add(typeof(DateTime));
            newList.Add(typeof(DateTimeOffset));
            newList.Add(typeof(TimeSpan));
            newList.Add(typeof(Decimal));
            newList.Add(typeof(int));
            newList.Add(typeof(char?));
            newList.Add(typeof(bool?));
            newList.Add(typeof(byte?));
            newList.Add(typeof(short?));
            newList.Add(typeof(int?));
            newList.Add(typeof(long?));
            newList.Add(typeof(float?));
            newList.Add(typeof(double?));
            newList.Add(typeof(decimal?));
            newList.Add(typeof(sbyte?));
            newList.Add(typeof(ushort?));
            newList.Add(typeof(uint?));
            newList.Add(typeof(ulong?));
            newList.Add(typeof(DateTime?));
            newList.Add(typeof(DateTimeOffset?));
            newList.Add(typeof(TimeSpan?));
            return newList;
        }

        public static bool IsPseudoPrimitive(this Type type)
        {
            // Contains uses Type equality, so a concrete enum type does not match the Enum entry;
            // only typeof(Enum) itself does.
            return _pseudoPrimativeList.Contains(type);
        }

        public static bool IsPrimitiveOrPseudoPrimitive(this Type type)
        {
            // Nullable types report IsPrimitive as false, so int? is accepted only through the
            // list.
            return type.IsPrimitive || _pseudoPrimativeList.Contains(type);
        }
    }
}
