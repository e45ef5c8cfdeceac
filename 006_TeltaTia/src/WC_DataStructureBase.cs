/*
 * Provides a reflection-driven base for data objects. Each instance tracks whether it was added,
 * modified, removed or left unchanged, and whether its attributed properties differ from a saved
 * snapshot. SetCurrentObjectValuesAsObjectOriginalPropertyValues records every public property
 * value and resets the state to Unchanged. After that, any setter that goes through
 * OnPropertyChanged switches the state to Modified and raises PropertyChanged.
 * ObjectPropertyHasChanges and the persistence scan compare snapshot and live values by their
 * string form, and walk child collections of the same base type with an ancestor chain so cyclic
 * graphs stop. Static helpers supply per-type default values, fill null properties, and round-trip
 * objects through XmlSerializer for storage or cloning.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Reflection;
using System.IO;
using System.Text;
using System.Xml;
using System.Xml.Serialization;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json;

namespace TeltaTia
{
	
    /// <summary>
    /// Subclasses expose public properties whose setters call OnPropertyChanged. Most reflection
    /// methods here see every public instance property, so their results also include the base
    /// members such as ObjectState and the sort values.
    /// </summary>
    public class WC_DataStructureBase : INotifyPropertyChanged
    {
        /// <summary>
        /// Read-only view of the state, produced by ObjectState. It has the same five members as
        /// WC_ObjectCollectionState, but the mapping never yields Hidden.
        /// </summary>
        public enum ObjectStateEnum
        {
            Added = 0,
            Modified = 1,
            Removed = 2,
            Hidden = 3,
            Unchanged = 4
        }

        /// <summary>
        /// The stored state. Numeric values match ObjectStateEnum member for member, though
        /// ObjectState converts by a switch rather than a cast.
        /// </summary>
        public enum WC_ObjectCollectionState
        {
            Added = 0,
            Modified = 1,
            Removed = 2,
            Hidden = 3,
            Unchanged = 4
        }

        #region Private Fields

        /// <summary>
        /// Starts as Unchanged, so a new object reads as Unchanged until a setter calls
        /// OnPropertyChanged, which sets Modified. Nothing in this class assigns Added, Removed or
        /// Hidden.
        /// </summary>
        private WC_ObjectCollectionState mobj_ObjectState = WC_ObjectCollectionState.Unchanged;
        /// <summary>
        /// Filled by SetCurrentObjectValuesAsObjectOriginalPropertyValues with each value as its
        /// getter returned it. For a getter that returns a stored list, the entry points at that
        /// same list object.
        /// </summary>
        private List<WC_DataStructureProperty> mobj_ObjectOriginalPropertyValues = new List<WC_DataStructureProperty>();
        /// <summary>
        /// Becomes true after the first complete snapshot and is never reset in this class.
        /// </summary>
        private bool mbol_ObjectOriginalPropertyValuesSet = false;

        /// <summary>
        /// Five free slots for sort keys. They are excluded from XML and JSON, yet setting one
        /// marks the object Modified like any tracked property.
        /// </summary>
        private object mobj_ObjectSortValue1 = null;
        private object mobj_ObjectSortValue2 = null;
        private object mobj_ObjectSortValue3 = null;
        private object mobj_ObjectSortValue4 = null;
        private object mobj_ObjectSortValue5 = null;
        private bool mobj_ObjectIsSelected = false;
        private object mobj_ObjectData = null;

        #endregion

        #region Constructor
        public WC_DataStructureBase()
        {
            
        }
        #endregion

        #region Object State Properties

        /// <summary>
        /// Hidden and Unchanged both fall to the default branch and read as Unchanged.
        /// </summary>
        public ObjectStateEnum ObjectState
        {
            get
            {
                switch (ObjectCollectionState)
                {
                    case (WC_ObjectCollectionState.Removed):
                        return ObjectStateEnum.Removed;
                    case (WC_ObjectCollectionState.Added):
                        return ObjectStateEnum.Added;
                    case (WC_ObjectCollectionState.Modified):
                        return ObjectStateEnum.Modified;
                    default:
                        return ObjectStateEnum.Unchanged;
                }
            }
        }
        #endregion

        #region Utility Properties

        /// <summary>
        /// Plain setter that raises no PropertyChanged. Callers use it to set Added, Removed or
        /// Hidden, or to put an object back to Unchanged.
        /// </summary>
        public WC_DataStructureBase.WC_ObjectCollectionState ObjectCollectionState
        {
            get
            {
                return mobj_ObjectState;
            }
            set
            {
                mobj_ObjectState = value;
            }
        }

        /// <summary>
        /// Excluded from XML and JSON, so an object read back with FromXml or made by CloneObject
        /// starts with an empty snapshot and ObjectOriginalPropertyValuesSet false.
        /// </summary>
        [XmlIgnore, JsonIgnore]
		public List<WC_DataStructureProperty> ObjectOriginalPropertyValues
        {
            get
            {
                return mobj_ObjectOriginalPropertyValues;
            }
            set
            {
                mobj_ObjectOriginalPropertyValues = value;
            }
        }

        [XmlIgnore, JsonIgnore]
		public object ObjectSortValue1
        {
            get
            {
                return mobj_ObjectSortValue1;
            }
            set
            {
                mobj_ObjectSortValue1 = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ObjectSortValue1"));
            }
        }
        [XmlIgnore, JsonIgnore]
		public object ObjectSortValue2
        {
            get
            {
                return mobj_ObjectSortValue2;
            }
            set
            {
                mobj_ObjectSortValue2 = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ObjectSortValue2"));
            }
        }
        [XmlIgnore, JsonIgnore]
		public object ObjectSortValue3
        {
            get
            {
                return mobj_ObjectSortValue3;
            }
            set
            {
                mobj_ObjectSortValue3 = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ObjectSortValue3"));
            }
        }
        [XmlIgnore, JsonIgnore]
		public object ObjectSortValue4
        {
            get
            {
                return mobj_ObjectSortValue4;
            }
            set
            {
                mobj_ObjectSortValue4 = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ObjectSortValue4"));
            }
        }
        [XmlIgnore, JsonIgnore]
		public object ObjectSortValue5
        {
            get
            {
                return mobj_ObjectSortValue5;
            }
            set
            {
                mobj_ObjectSortValue5 = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ObjectSortValue5"));
            }
        }

        /// <summary>
        /// Unlike the sort values this is serialized. An override should still raise the change so
        /// that state tracking keeps working.
        /// </summary>
        public virtual bool ObjectIsSelected
        {
            get
            {
                return mobj_ObjectIsSelected;
            }
            set
            {
                mobj_ObjectIsSelected = value;

                OnPropertyChanged(new PropertyChangedEventArgs("ObjectIsSelected"));
            }
        }

        /// <summary>
        /// Not marked XmlIgnore, so XmlSerializer writes it as object. A value of a type the
        /// serializer does not know makes ToXml fail with its wrapped exception.
        /// </summary>
        public object ObjectData
        {
            get
            {
                return mobj_ObjectData;
            }
            set
            {
                mobj_ObjectData = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ObjectData"));
            }
        }

        /// <summary>
        /// Get-only, so XmlSerializer would skip it even without the XmlIgnore.
        /// </summary>
        [XmlIgnore, JsonIgnore]
		public bool ObjectOriginalPropertyValuesSet
        {
            get
            {
                return mbol_ObjectOriginalPropertyValuesSet;
            }
        }


        #endregion

        #region Utility Methods

        /// <summary>
        /// Clears the snapshot so repeated calls replace rather than accumulate. It then reads
        /// every public instance property by reflection and appends a name, type and current-value
        /// entry. When a value is a sequence of WC_DataStructureBase, each child not already in the
        /// ancestor chain takes its own snapshot, so one call on a root baselines the whole graph.
        /// A getter exception is rethrown with the property name prefixed to its message; entries
        /// added before it stay in the list, and the flag and state are left as they were.
        /// </summary>
        public void SetCurrentObjectValuesAsObjectOriginalPropertyValues(IEnumerable<WC_DataStructureBase> ancestors = null)
        {
            ((List<WC_DataStructureProperty>)mobj_ObjectOriginalPropertyValues).Clear();
            PropertyInfo currentProperty = null;
            foreach (PropertyInfo property in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                currentProperty = property;
                WC_DataStructureProperty newStructureProperty = new WC_DataStructureProperty();
                try
                {
                    newStructureProperty.PropertyName = currentProperty.Name;
                    newStructureProperty.PropertyType = currentProperty.PropertyType;
                    newStructureProperty.PropertyValue = currentProperty.GetValue(this, null);
                    ((List<WC_DataStructureProperty>)mobj_ObjectOriginalPropertyValues).Add(newStructureProperty);

                    // A List<Child> whose Child derives from WC_DataStructureBase matches here
                    // through IEnumerable<T> covariance.
                    if (newStructureProperty.PropertyValue is IEnumerable<WC_DataStructureBase>)
                    {
                        SetCurrentEnumerableValuesAsOriginalPropertyValues(ancestors, (IEnumerable<WC_DataStructureBase>)newStructureProperty.PropertyValue);
                    }
                }
                catch (Exception exc)
                {
                    throw new Exception("Error trying to call SetCurrentObjectValuesAsObjectOriginalPropertyValues on " + currentProperty.Name + " " + exc.Message);
                }
            }
			// The state is reset only after the snapshot, so a baseline taken mid-edit clears
			// Modified. The snapshot itself holds the ObjectCollectionState value read before this
			// reset.
			mbol_ObjectOriginalPropertyValuesSet = true;
			ObjectCollectionState = WC_ObjectCollectionState.Unchanged;
        }

        /// <summary>
        /// Recurses into each child not yet in the chain, appending it first so deeper levels skip
        /// it. Example: root A holds [B] and B holds [A]. A seeds the chain as [A], and B is
        /// appended to make [A, B]. When B's snapshot reaches A in its own list, A is found in the
        /// chain and skipped, which ends the recursion.
        /// </summary>
        private void SetCurrentEnumerableValuesAsOriginalPropertyValues(IEnumerable<WC_DataStructureBase> ancestors, IEnumerable<WC_DataStructureBase> currentObject)
        {
            // A null chain means the walk began at this object, so the chain is seeded with it.
            if (ancestors == null)
                ancestors = new List<WC_DataStructureBase> { this };

            foreach (WC_DataStructureBase childObject in currentObject)
            {
                if (!ancestors.Contains(childObject))
                {
                    // Concat builds a lazy sequence that wraps the previous one, and Contains
                    // walks the whole chain each time. The grown chain is also seen by later
                    // siblings, so a child listed twice in one collection is snapshotted once.
                    ancestors = ancestors.Concat(new[] { childObject });
                    childObject.SetCurrentObjectValuesAsObjectOriginalPropertyValues(ancestors);
                }
            }
        }
        #endregion

        #region Events

        public event PropertyChangedEventHandler PropertyChanged;

		/// <summary>
		/// Checks the name only in DEBUG builds. It then marks the object Modified before listeners
		/// run, so handlers already see the new state.
		/// </summary>
		protected virtual void OnPropertyChanged(PropertyChangedEventArgs e)
		{
            VerifyPropertyName(e.PropertyName);
			ObjectCollectionState = WC_ObjectCollectionState.Modified;

			if (PropertyChanged != null)
				PropertyChanged(this, e);
		}

        /// <summary>
        /// String overload called by the subclass setters, with the same steps as the event-args
        /// version.
        /// </summary>
        protected virtual void OnPropertyChanged(string PropertyName)
        {
            VerifyPropertyName(PropertyName);
            ObjectCollectionState = WC_ObjectCollectionState.Modified;

            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(PropertyName));
        }
        #endregion

        #region X-Ref Table Methods

        /// <summary>
        /// Names and types of all public instance properties. PropertyValue stays null in each
        /// entry.
        /// </summary>
        public List<WC_DataStructureProperty> GetAllObjectProperties()
        {
            List<WC_DataStructureProperty> Xrefs = new List<WC_DataStructureProperty>();
            foreach (PropertyInfo currentProperty in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                WC_DataStructureProperty newStructureProperty = new WC_DataStructureProperty();
                newStructureProperty.PropertyName = currentProperty.Name;
                newStructureProperty.PropertyType = currentProperty.PropertyType;
                Xrefs.Add(newStructureProperty);
            }
            return Xrefs;
        }

        /// <summary>
        /// Same listing limited to properties with a setter, which drops get-only members such as
        /// ObjectState and ObjectOriginalPropertyValuesSet.
        /// </summary>
        public List<WC_DataStructureProperty> GetAllObjectPropertiesThatAreWritable()
        {
            List<WC_DataStructureProperty> Xrefs = new List<WC_DataStructureProperty>();
            foreach (PropertyInfo currentProperty in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (currentProperty.CanWrite)
                {
                    WC_DataStructureProperty newStructureProperty = new WC_DataStructureProperty();
                    newStructureProperty.PropertyName = currentProperty.Name;
                    newStructureProperty.PropertyType = currentProperty.PropertyType;
                    Xrefs.Add(newStructureProperty);
                }
            }
            return Xrefs;
        }

        public List<WC_DataStructureProperty> GetAllObjectPropertiesThatRequireDatabasePersistence()
        {
            List<WC_DataStructureProperty> Xrefs = new List<WC_DataStructureProperty>();
            return Xrefs;
        }

        /// <summary>
        /// Lists properties whose WC_DataStructureAttribute reports
        /// PropertyRequiresDatabasePersistence and whose value differs from the snapshot per
        /// ObjectPropertyHasChanges. Only attributes declared on the property itself count, because
        /// inherit is false. The ancestor chain is passed on so child-collection checks do not
        /// loop. Without a prior snapshot each original value is a type default: an int property
        /// holding 0 is not listed, while one holding 5 is.
        /// </summary>
        public List<WC_DataStructureProperty> GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges(IEnumerable<WC_DataStructureBase> ancestors = null)
        {
            List<WC_DataStructureProperty> Xrefs = new List<WC_DataStructureProperty>();
            foreach (PropertyInfo currentProperty in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (currentProperty.GetCustomAttributes(typeof(WC_DataStructureAttribute), false).Length > 0)
                {
                    // The lookup is filtered by attribute type, so the cast below holds; only the
                    // first such attribute on the property is read.
                    Attribute attrib = (Attribute)currentProperty.GetCustomAttributes(typeof(WC_DataStructureAttribute), false)[0];
                    if (attrib != null)
                    {
                        if (((WC_DataStructureAttribute)attrib).PropertyRequiresDatabasePersistence)
                        {
                            if (ObjectPropertyHasChanges(currentProperty.Name, ancestors))
                            {
                                WC_DataStructureProperty newStructureProperty = new WC_DataStructureProperty();
                                newStructureProperty.PropertyName = currentProperty.Name;
                                newStructureProperty.PropertyType = currentProperty.PropertyType;
                                Xrefs.Add(newStructureProperty);
                            }
                        }
                    }
                }
            }
            return Xrefs;
        }

        /// <summary>
        /// Finds the snapshot entry by a case-insensitive, trimmed name, so " sessionid " finds
        /// SessionID. With no matching entry it returns GetObjectDefaultValue for the property's
        /// type: 0 for int, 1900-01-01 for DateTime, and an empty string for anything else,
        /// including names that match no property.
        /// </summary>
        public object GetObjectPropertyOriginalValue(string PropertyName)
        {
            Type PropertyType = GetObjectPropertyType(PropertyName);
            object PropertyValue = WC_DataStructureBase.GetObjectDefaultValue(PropertyType);
            foreach (WC_DataStructureProperty currentXref in ObjectOriginalPropertyValues)
            {
                if (currentXref.PropertyName.ToLower().Trim() == PropertyName.ToLower().Trim())
                {
                    PropertyValue = currentXref.PropertyValue;
                    break;
                }
            }
            return PropertyValue;
        }

        /// <summary>
        /// Reads the live value using the same name rule. A name that matches no property returns
        /// an empty string rather than throwing.
        /// </summary>
        public object GetObjectPropertyValue(string PropertyName)
        {
            Type PropertyType = GetObjectPropertyType(PropertyName);
            object PropertyValue = WC_DataStructureBase.GetObjectDefaultValue(PropertyType);
            foreach (PropertyInfo currentProperty in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (currentProperty.Name.ToLower().Trim() == PropertyName.ToLower().Trim())
                {
                    PropertyValue = currentProperty.GetValue(this, null);
                    break;
                }
            }
            return PropertyValue;
        }

        /// <summary>
        /// Same lookup as GetObjectPropertyValue, returned through ToString, so a name that matches
        /// no property yields an empty string.
        /// </summary>
        public string GetObjectPropertyValueAsString(string PropertyName)
        {
            Type PropertyType = GetObjectPropertyType(PropertyName);
            object PropertyValue = WC_DataStructureBase.GetObjectDefaultValue(PropertyType);
            foreach (PropertyInfo currentProperty in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (currentProperty.Name.ToLower().Trim() == PropertyName.ToLower().Trim())
                {
                    PropertyValue = currentProperty.GetValue(this, null);
                    break;
                }
            }
            return  PropertyValue.ToString();
        }

        /// <summary>
        /// Case-insensitive, trimmed match that returns typeof(object) when nothing matches. The
        /// default-value helpers map that type to an empty string.
        /// </summary>
        public Type GetObjectPropertyType(string PropertyName)
        {
            Type PropertyType = typeof(object);
            foreach (PropertyInfo currentProperty in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance))
            {
                if (currentProperty.Name.ToLower().Trim() == PropertyName.ToLower().Trim())
                {
                    PropertyType = currentProperty.PropertyType;
                    break;
                }
            }
            return PropertyType;
        }

        /// <summary>
        /// A property counts as changed if its child collection reports changes, or if the original
        /// and current values differ in ToString form, with null read as an empty string. Example:
        /// original 5 and current 7 give "5" and "7", so true; original null and current "" compare
        /// equal, so false. A collection held in the same list object has the same ToString on both
        /// sides, so its answer comes from the child check alone.
        /// </summary>
        public bool ObjectPropertyHasChanges(string PropertyName, IEnumerable<WC_DataStructureBase> ancestors = null)
        {
            bool PropertyHasChanges = false;
            object OPVValue = GetObjectPropertyOriginalValue(PropertyName);
            object PropertyValue = GetObjectPropertyValue(PropertyName);

            string OPVValueString = "";
            string PropertyValueString = "";

            // Both sides must be child collections. The string comparison below can only raise the
            // result to true, never lower it.
            if (OPVValue is IEnumerable<WC_DataStructureBase> && PropertyValue is IEnumerable<WC_DataStructureBase>)
            {
                PropertyHasChanges = EnumerablePropertyHasChanges(ancestors, (IEnumerable<WC_DataStructureBase>)PropertyValue);
            }

            if (OPVValue != null)
                OPVValueString = OPVValue.ToString();
            if (PropertyValue != null)
                PropertyValueString = PropertyValue.ToString();

            if (OPVValueString != PropertyValueString)
            {
                PropertyHasChanges = true;
            }
            return PropertyHasChanges;
        }

        /// <summary>
        /// Returns true at the first unvisited child that is Added, Modified or Removed, or whose
        /// persisted properties differ from its own snapshot, checked recursively with the growing
        /// chain. Children already in the chain are skipped, so cycles end, and an empty collection
        /// gives false.
        /// </summary>
        private bool EnumerablePropertyHasChanges(IEnumerable<WC_DataStructureBase> ancestors, IEnumerable<WC_DataStructureBase> currentObject)
        {
            bool PropertyHasChanges = false;

            if (ancestors == null)
                ancestors = new List<WC_DataStructureBase> { this };

            foreach (WC_DataStructureBase childObject in currentObject)
            {
                if (!ancestors.Contains(childObject))
                {
                    ancestors = ancestors.Concat(new[] { childObject });
                    // The || chain stops at the first true term, so the recursive property scan
                    // runs only for children whose state reads as Unchanged.
                    PropertyHasChanges = PropertyHasChanges ||
                                          childObject.ObjectState == ObjectStateEnum.Added ||
                                          childObject.ObjectState == ObjectStateEnum.Modified ||
                                          childObject.ObjectState == ObjectStateEnum.Removed ||
                                          childObject.GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges(ancestors).Count > 0;
                }
                if (PropertyHasChanges)
                {
                    break;
                }
            }
            return PropertyHasChanges;
        }
        #endregion

        #region Static Utility Methods

        /// <summary>
        /// Looks only for public methods, by exact case-sensitive name, on the runtime type of obj;
        /// a null obj throws.
        /// </summary>
        public static bool ObjectHasMethod(object obj, string MethodName)
        {
            bool MethodExists = false;
            Type ObjType = obj.GetType();
            if (ObjType.GetMethod(MethodName) != null)
            {
                MethodExists = true;
            }
            return MethodExists;
        }

        /// <summary>
        /// Chooses a default by the uppercased full type name. Listed numeric types get a boxed int
        /// 0, dates get 1900-01-01, and every other type gets an empty string, including nullable
        /// wrappers such as Nullable`1[System.Int32]. In ObjectPropertyHasChanges only ToString is
        /// compared, so this 0 matches a double 0 as "0".
        /// </summary>
        public static object GetObjectDefaultValue(Type ObjectType)
        {
            object DefaultValue = null;
            string UpperObjectType = ObjectType.ToString().ToUpper();

            switch (UpperObjectType)
            {
                case "SYSTEM.BOOLEAN":
                    DefaultValue = false;
                    break;
                case "SYSTEM.DOUBLE":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT32":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT64":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.DECIMAL":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INTEGER":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT16":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT8":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.DATETIME":
                    DefaultValue = new DateTime(1900, 1, 1);
                    break;
                case "SYSTEM.DATE":
                    DefaultValue = new DateTime(1900, 1, 1);
                    break;
                default:
                    DefaultValue = "";
                    break;
            }
            return DefaultValue;
        }

        /// <summary>
        /// Same mapping except that dates become today's date; every other type falls through to
        /// the one-argument overload.
        /// </summary>
        public static object GetObjectDefaultValue(Type ObjectType, Boolean UserCurrentDateForDateType)
        {
            object DefaultValue = null;
            string UpperObjectType = ObjectType.ToString().ToUpper();

            switch (UpperObjectType)
            {
                case "SYSTEM.BOOLEAN":
                    DefaultValue = false;
                    break;
                case "SYSTEM.DOUBLE":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT32":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT64":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.DECIMAL":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INTEGER":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT16":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.INT8":
                    DefaultValue = 0;
                    break;
                case "SYSTEM.DATETIME":
                    DefaultValue = DateTime.Today;
                    break;
                case "SYSTEM.DATE":
                    DefaultValue = DateTime.Today;
                    break;
                default:
                    DefaultValue = WC_DataStructureBase.GetObjectDefaultValue(ObjectType);
                    break;
            }
            return DefaultValue;
        }

        /// <summary>
        /// Fills supported-type properties that read as null with a typed default, and replaces any
        /// DateTime earlier than 1900-01-01 with today. Value-type properties never read as null,
        /// so the null branch acts on strings and Nullable properties. A null DateTime? does not
        /// match the plain DateTime case, so the nullable lookup gives it 1900-01-01 rather than
        /// today. Each write runs the property setter, which in the classes here marks the object
        /// Modified.
        /// </summary>
        public static void ConvertNullPropertyValuesToDefault(object sourceObject)
        {
            Type myType = sourceObject.GetType();
            PropertyInfo[] myPropArray = myType.GetProperties();
            foreach (PropertyInfo myPropInfo in myPropArray)
            {
                if (CanSetDefaultTypeValue(myPropInfo.PropertyType))
                {
                    object AddressValue = myPropInfo.GetValue(sourceObject, null);
                    if (AddressValue == null)
                    {
                        myPropInfo.SetValue(sourceObject, GetDefaultTypeValue(myPropInfo.PropertyType, true), null);
                    }
                    else if (myPropInfo.PropertyType == typeof(System.DateTime))
                    {
                        // Example: DateTime.MinValue, 0001-01-01, is below the floor and becomes
                        // today; 1900-01-01 itself is kept.
                        DateTime AddressDate = (DateTime)AddressValue;
                        DateTime MinEffDate = new DateTime(1900, 1, 1);
                        if (AddressDate < MinEffDate)
                        {
                            myPropInfo.SetValue(sourceObject, GetDefaultTypeValue(myPropInfo.PropertyType, true), null);
                        }
                    }
                }
            }
        }

        private static List<String> supportedTypes = new List<String>();
        /// <summary>
        /// Fills the shared list only when it is empty and returns that same instance, so a caller
        /// that edits it changes what CanSetDefaultTypeValue and GetDefaultTypeValue report
        /// everywhere. Order matters to the nullable substring search: SYSTEM.DATETIME precedes
        /// SYSTEM.DATE, so a nullable DateTime matches the former.
        /// </summary>
        public static List<string> GetSupportedTypes()
        {
            if (!supportedTypes.Any())
            {
                supportedTypes.Add("SYSTEM.STRING");
                supportedTypes.Add("SYSTEM.BOOLEAN");
                supportedTypes.Add("SYSTEM.DOUBLE");
                supportedTypes.Add("SYSTEM.DECIMAL");
                supportedTypes.Add("SYSTEM.INTEGER");
                supportedTypes.Add("SYSTEM.INT64");
                supportedTypes.Add("SYSTEM.INT32");
                supportedTypes.Add("SYSTEM.INT16");
                supportedTypes.Add("SYSTEM.INT8");
                supportedTypes.Add("SYSTEM.DATETIME");
                supportedTypes.Add("SYSTEM.DATE");
            }
            return supportedTypes;
        }


        /// <summary>
        /// Tries an exact match on the uppercased full name, and for nullable wrappers falls back
        /// to a substring match on the inner name. Example: int? prints as
        /// System.Nullable`1[System.Int32], which uppercased contains SYSTEM.INT32, so it is
        /// supported; a class such as WC_Session is not.
        /// </summary>
        public static bool CanSetDefaultTypeValue(Type type)
        {
            bool typeSupported = false;

            List<String> supportedTypes = GetSupportedTypes();
            string typeName = type.ToString().ToUpper();

            typeSupported = supportedTypes.Contains(typeName);

            if (!typeSupported && typeName.Contains("SYSTEM.NULLABLE"))
            {
                foreach (string supportedType in supportedTypes)
                {
                    if (typeName.Contains(supportedType))
                    {
                        typeSupported = true;
                        break;
                    }
                }
            }

            return typeSupported;
        }

        /// <summary>
        /// Unlike GetObjectDefaultValue, this returns values of the matching CLR type where it can:
        /// 0.0 for double, decimal zero, 0L for long and a short 0. PropertyInfo.SetValue can then
        /// write them without a type mismatch. Unknown types give null.
        /// </summary>
        public static object GetDefaultTypeValue(string type)
        {
            object returnValue = null;
            string uppertype = type.ToString().ToUpper();

            switch (uppertype)
            {
                case "SYSTEM.STRING":
                    returnValue = "";
                    break;
                case "SYSTEM.BOOLEAN":
                    returnValue = false;
                    break;
                case "SYSTEM.DOUBLE":
                    returnValue = 0.0;
                    break;
                case "SYSTEM.DECIMAL":
                    returnValue = decimal.Zero;
                    break;
                case "SYSTEM.INTEGER":
                    returnValue = 0;
                    break;
                case "SYSTEM.INT64":
                    returnValue = 0L;
                    break;
                case "SYSTEM.INT32":
                    returnValue = 0;
                    break;
                case "SYSTEM.INT16":
                    returnValue = (short)0;
                    break;
                case "SYSTEM.INT8":
                    returnValue = 0;
                    break;
                case "SYSTEM.DATETIME":
                    returnValue = new DateTime(1900, 1, 1);
                    break;
                case "SYSTEM.DATE":
                    returnValue = new DateTime(1900, 1, 1);
                    break;
                default:
                    returnValue = null;
                    break;
            }

            // A nullable name resolves to the first supported type it contains, and that type's
            // default replaces the null from the default branch. Example:
            // SYSTEM.NULLABLE`1[SYSTEM.DECIMAL] yields decimal zero.
            if (uppertype.Contains("SYSTEM.NULLABLE"))
            {
                List<String> supportedTypes = GetSupportedTypes();
                foreach (string supportedType in supportedTypes)
                {
                    if (uppertype.Contains(supportedType))
                    {
                        returnValue = GetDefaultTypeValue(supportedType);
                        break;
                    }
                }
            }
            return returnValue;
        }

        public static object GetDefaultTypeValue(Type type)
        {
            return GetDefaultTypeValue(type.ToString());
        }

        /// <summary>
        /// With the flag set, only plain DateTime gets today; nullable dates go through the name
        /// lookup and get 1900-01-01.
        /// </summary>
        public static object GetDefaultTypeValue(Type type, Boolean useCurrentDayForDates)
        {
            object returnValue;

            if (useCurrentDayForDates)
            {
                string UpperCaseType = type.ToString().ToUpper();
                switch (UpperCaseType)
                {
                    case "SYSTEM.DATETIME":
                        returnValue = DateTime.Today;
                        break;
                    case "SYSTEM.DATE":
                        returnValue = DateTime.Today;
                        break;
                    default:
                        returnValue = GetDefaultTypeValue(type);
                        break;
                }
            }
            else
            {
                returnValue = GetDefaultTypeValue(type);
            }
            return returnValue;
        }

        /// <summary>
        /// Null becomes GetObjectDefaultValue of the expected type, for example 0 for int or an
        /// empty string for string. Any other value is returned unchanged.
        /// </summary>
        public static object GetObjectValueOrDefaultValueIfNull(object obj, Type ExpectedType)
        {
            if (obj == null)
            {
                return GetObjectDefaultValue(ExpectedType);
            }
            else
            {
                return obj;
            }
        }

        public static bool ObjectCollectionHasChanges(object list)
        {
            bool CollectionHasChanges = false;

            return CollectionHasChanges;
        }

        public static List<T> GetObjectsFlaggedAsSelected<T>(List<T> ObjectList)
        {
            List<T> SelectedObjectList = new List<T>();

            return SelectedObjectList;
        }

        /// <summary>
        /// GetExecutingAssembly is the assembly this class is compiled into, because this code is
        /// what runs here.
        /// </summary>
        public static String GetAssemblyFullName()
        {
            String AssemblyName;

            AssemblyName = Assembly.GetExecutingAssembly().FullName;

            return AssemblyName;
        }

        /// <summary>
        /// Lets outside code raise a notification for any name; it also marks the object Modified.
        /// </summary>
        public void RaisePropertyChangedEvent(string PropertyName)
        {
            OnPropertyChanged(new PropertyChangedEventArgs(PropertyName));
        }

        /// <summary>
        /// Because of Conditional("DEBUG"), calls to this method are dropped from builds that do
        /// not define DEBUG. An unknown name either throws or goes to Debug.Fail, depending on
        /// ThrowOnInvalidPropertyName.
        /// </summary>
        [Conditional("DEBUG")]
        [DebuggerStepThrough]
        public void VerifyPropertyName(string propertyName)
        {
            if (System.Diagnostics.Debugger.IsAttached) // in UnitTest scenario we dont need check because is not necesary to raised OnProperyChanged event
            {
                // Verify that the property name matches a real,   
                // public, instance property on this object.
                if (TypeDescriptor.GetProperties(this)[propertyName] == null)
                {
                    string msg = "Invalid property name: " + propertyName;

                    if (this.ThrowOnInvalidPropertyName)
                        throw new Exception(msg);
                    else
                        Debug.Fail(msg);
                }
            }
        }

        private bool privateThrowOnInvalidPropertyName;

        /// <summary>
        /// False unless a subclass sets it, so by default invalid names go to Debug.Fail.
        /// </summary>
        protected virtual bool ThrowOnInvalidPropertyName
        {
            get { return privateThrowOnInvalidPropertyName; }
            set { privateThrowOnInvalidPropertyName = value; }
        }

        /// <summary>
        /// Deserializes the string into an instance of ObjType through XmlSerializer, and the
        /// caller must cast the result. A null XmlResolver stops the reader from resolving external
        /// resources named in the document. Any failure is rethrown as a plain Exception carrying
        /// the innermost exception's text.
        /// </summary>
        public static object FromXml(String Xml, Type ObjType)
        {
            object obj = null; ;
            try
            {
                XmlSerializer xmlSerializer = new System.Xml.Serialization.XmlSerializer(ObjType);
                StringReader stringReader = new StringReader(Xml);
                XmlTextReader XRead = new XmlTextReader(stringReader);
                XRead.XmlResolver = null;
                obj = xmlSerializer.Deserialize(XRead);
                XRead.Close();
                stringReader.Close();
            }
            catch (Exception e)
            {
                throw new Exception("Error calling FromXml.  " + e.GetBaseException().ToString());
            }

            return obj;

        }

        /// <summary>
        /// Reads the whole file into memory and hands it to FromXml. File errors propagate
        /// unwrapped because the read happens outside the try.
        /// </summary>
        public static object FromXmlFile(String XmlFilePath, Type ObjType)
        {
            String rssXml = System.IO.File.ReadAllText(XmlFilePath);
            return FromXml(rssXml, ObjType);
        }

        /// <summary>
        /// Serializes Obj as ObjType into a UTF-8 memory stream and returns the text. Members
        /// marked XmlIgnore, such as the snapshot and the sort values, are left out. When a field
        /// list is given, the parsed document's top nodes go through RemoveUnspecifiedXMLNodes
        /// before InnerXml is returned.
        /// </summary>
        public static String ToXml(object Obj, Type ObjType, List<String> ListOfFieldsToSerialize = null)
        {
            String rssXml = "";

            try
            {
                XmlSerializer XS = null;

                XS = new XmlSerializer(ObjType);

                MemoryStream TempMemStream = new MemoryStream();

                XmlTextWriter TempTargetStream = new XmlTextWriter(TempMemStream, System.Text.Encoding.UTF8);

                TempTargetStream.Namespaces = true;

                XS.Serialize(TempTargetStream, Obj);

                TempTargetStream.Close();

                TempMemStream.Close();

                // GetBuffer returns the stream's whole internal array, which can be longer than
                // what was written, and the UTF-8 preamble can precede the text. The next two
                // lines therefore cut the string to the span between the first and last of two
                // delimiter characters given by code.
                rssXml = System.Text.Encoding.UTF8.GetString(TempMemStream.GetBuffer());

                // trim garbage off of returned xml
                rssXml = rssXml.Substring(rssXml.IndexOf(Convert.ToChar(60)));
                rssXml = rssXml.Substring(0, rssXml.LastIndexOf(Convert.ToChar(62)) + 1);

                // With a null field list, the serialized text is returned as is.
                if (ListOfFieldsToSerialize != null)
                {
                    XmlDocument doc = new XmlDocument();
                    doc.LoadXml(rssXml);
                    XmlNode node = null;
                    foreach (XmlNode cn in doc.ChildNodes)
                    {
                        node = cn;
                        RemoveUnspecifiedXMLNodes(node, ListOfFieldsToSerialize);
                    }
                    rssXml = doc.InnerXml;
                }

            }
            catch (Exception e)
            {
                throw new Exception("Error calling ToXML.  " + e.GetBaseException().ToString());
            }

            return rssXml;
        }

        /// <summary>
        /// File.WriteAllText overwrites any existing file at the path.
        /// </summary>
        public static void ToXmlFile(object Obj, Type ObjType, String XmlFilePath, List<String> ListOfFieldsToSerialize = null)
        {
            String rssXml = ToXml(Obj, ObjType, ListOfFieldsToSerialize);
            System.IO.File.WriteAllText(XmlFilePath, rssXml);
        }

        /// <summary>
        /// Copies by XML round-trip of the runtime type, so only members XmlSerializer writes
        /// survive, and the copy's snapshot is empty. The type needs a public parameterless
        /// constructor for XmlSerializer.
        /// </summary>
        public static object CloneObject(object OriginalObject)
        {
            object ClonedObject = new object();
            String Xml;

            Xml = ToXml(OriginalObject, OriginalObject.GetType(), null);

            ClonedObject = FromXml(Xml, OriginalObject.GetType());

            return ClonedObject;
        }

        private static void RemoveUnspecifiedXMLNodes(XmlNode ParentNode, List<String> ListOfFieldsToSerialize)
        {
            XmlNode xn = null;
            bool FieldListed = false;
            if (ListOfFieldsToSerialize.Count() > 0)
            {
                foreach (XmlNode xn2 in ParentNode.ChildNodes)
                {
                    xn = xn2;
                    FieldListed = false;
                    foreach (String FieldName in ListOfFieldsToSerialize)
                    {
                        FieldListed = true;
                        break;
                    }

                    if (!FieldListed)
                    {
                        ParentNode.RemoveChild(xn);
                    }

                    if (xn.HasChildNodes)
                    {
                        RemoveUnspecifiedXMLNodes(xn, ListOfFieldsToSerialize);
                    }
                }
            }
        }
        #endregion


    }
}
