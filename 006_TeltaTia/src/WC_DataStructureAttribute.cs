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

    public WC_DataStructureAttribute(bool PropertyRequiresDatabasePersistence)
    {
      mbol_PropertyRequiresDatabasePersistence = PropertyRequiresDatabasePersistence;
    }
  }
}
