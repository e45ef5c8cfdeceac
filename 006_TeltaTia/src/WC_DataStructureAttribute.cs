using System;
using System.Linq;
using System.Xml.Serialization ;

namespace TeltaTia
{
  /// <summary>
  /// Marks members that must be stored in the database. It can be applied to any target.
  /// </summary>
  [AttributeUsage(AttributeTargets.All)]
  public class WC_DataStructureAttribute : Attribute
  {
    /// <summary>
    /// The flag is fixed by the constructor and cannot be changed afterwards, because the property
    /// has no setter.
    /// </summary>
    private bool mbol_PropertyRequiresDatabasePersistence = false;
    public bool PropertyRequiresDatabasePersistence { get { return mbol_PropertyRequiresDatabasePersistence; } }

    /// <summary>
    /// Set by the named argument permitNullUpdate: the column may be written as NULL on update.
    /// </summary>
    private bool mbol_PermitNullUpdate = false;
    public bool PermitNullUpdate { get { return mbol_PermitNullUpdate; } }

    /// <summary>
    /// Set by the named argument enumKeyProperty: the property is stored as one key/value row.
    /// </summary>
    private bool mbol_EnumKeyProperty = false;
    public bool EnumKeyProperty { get { return mbol_EnumKeyProperty; } }

    /// <summary>
    /// The stored properties that pass only permitNullUpdate or enumKeyProperty are persisted too.
    /// </summary>
    public WC_DataStructureAttribute(bool PropertyRequiresDatabasePersistence = true, bool permitNullUpdate = false, bool enumKeyProperty = false)
    {
      mbol_PropertyRequiresDatabasePersistence = PropertyRequiresDatabasePersistence;
      mbol_PermitNullUpdate = permitNullUpdate;
      mbol_EnumKeyProperty = enumKeyProperty;
    }
  }
}
