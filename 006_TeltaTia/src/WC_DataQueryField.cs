/*
 * Describes one field of a query, as used in the select, filter or sort lists. The field's
 * System.Type drives DisplayDataType, a friendly type label. That label in turn decides which
 * comparers AvailableFilterComparers offers, which typed value FilterValue returns, and what
 * DefaultFilterValue gives. The comparer, sort direction and And/Or join are turned into SQL text
 * fragments by their *SQLValue properties. Setters also raise change events for the derived
 * properties that depend on them, so bound views re-read those values.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Xml.Serialization;
namespace TeltaTia
{
    [Serializable]
    public class WC_DataQueryField : WC_DataStructureBase
    {
        public WC_DataQueryField() : base() { }

        /// <summary>
        /// Read back through AndOrJoinSQLValue, which turns it into the text "And" or "Or".
        /// </summary>
        public enum AndOrJoinEnum
        {
            AndJoin = 1,
            OrJoin = 2
        }
        /// <summary>
        /// Explicit values tie each member to a fixed number, so reordering members does not change
        /// stored or converted values.
        /// </summary>
        public enum FilterComparerEnum
        {
            EqualTo = 1,
            NotEqualTo = 2,
            LessThan = 3,
            GreaterThan = 4,
            LessThanOrEqual = 5,
            GreaterThanOrEqual = 6,
            StartsWith = 9,
            Contains = 10,
            DoesNotContain = 11,
            EndsWith = 12       // the same number as WelviNo.WC_DataQueryField's EndsWith (the models convert enums by value)
        }

        /// <summary>
        /// Read back through SortDirectionSQLValue as "Asc" or "Desc".
        /// </summary>
        public enum SortDirectionEnum
        {
            Ascending = 1,
            Descending = 2
        }

        private string mstr_TableName = "";
        public string TableName
        {
            get { return mstr_TableName; }
            set { mstr_TableName = value; this.OnPropertyChanged(new PropertyChangedEventArgs("TableName")); }
        }
        private string mstr_FieldName = "";
        public string FieldName
        {
            get { return mstr_FieldName; }
            set { 
                mstr_FieldName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("FieldName"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("DisplayNameAndDataType"));
            }
        }

        private int mint_FieldLength = 0;
        public int FieldLength
        {
            get { return mint_FieldLength; }
            set { mint_FieldLength = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FieldLength")); }
        }

        private string mstr_Descr = "";
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; this.OnPropertyChanged(new PropertyChangedEventArgs("Descr")); }
        }

        private string mstr_Display = "";
        public string DisplayName
        {
            get { return mstr_Display; }
            set
            {
                mstr_Display = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DisplayName"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("DisplayNameAndDataType"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("FieldName"));
            }
        }


        /// <summary>
        /// Null until set. While it is null, DisplayDataType is the empty string.
        /// </summary>
        private Type mobj_DataType;
        /// <summary>
        /// XmlSerializer cannot write a System.Type, so this property is skipped and the type
        /// travels as text through DataTypeAsString.
        /// </summary>
        [XmlIgnore()]
        public Type DataType
        {
            get { return mobj_DataType; }
            set
            {
                mobj_DataType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DataType"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("DisplayDataType"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("DisplayNameAndDataType"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("DefaultFilterValue"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("DataTypeAsString"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("AvailableFilterComparers"));
            }
        }
        /// <summary>
        /// The getter needs DataType to be set, because it calls ToString on it. The setter uses
        /// Type.GetType, which returns null for a name it cannot resolve (types outside the core
        /// library need an assembly-qualified name), so an unknown name leaves DataType null.
        /// </summary>
        public string DataTypeAsString
        {
            get { return DataType.ToString(); }
            set { this.DataType = Type.GetType(value); }
        }

        /// <summary>
        /// Maps the type's full name, lowercased and trimmed, to a label. A null type gives "".
        /// Recognized names give True-False, Integer, Decimal or Date. Any other type falls back to
        /// "String". For example, typeof(long) gives "system.int64", which maps to "Integer".
        /// </summary>
        public string DisplayDataType
        {
            get
            {
                String lstr_DataType = "";
                if (this.DataType != null)
                {
                    lstr_DataType = "String";
                    switch (DataType.ToString().ToLower().Trim())
                    {
                        case "system.boolean":
                            lstr_DataType = "True-False";
                            break;
                        case "system.int32":
                        case "system.int64":
                        case "system.integer":
                            lstr_DataType = "Integer";
                            break;
                        case "system.double":
                        case "system.decimal":
                            lstr_DataType = "Decimal";
                            break;
                        case "system.datetime":
                        case "system.date":
                            lstr_DataType = "Date";
                            break;
                    }
                }
                return lstr_DataType;
            }
        }

        /// <summary>
        /// For example, "Amount (Decimal)". With no DataType it gives "Amount ()".
        /// </summary>
        public string DisplayNameAndDataType
        {
            get { return this.DisplayName + " (" + this.DisplayDataType + ")"; }
        }

        private Boolean mbol_Hide = false;
        public Boolean Hide
        {
            get { return mbol_Hide; }
            set { mbol_Hide = value; this.OnPropertyChanged(new PropertyChangedEventArgs("Hide")); }
        }

        private string mstr_AssociatedTableName = "";
        public string AssociatedTableName
        {
            get { return mstr_AssociatedTableName; }
            set { mstr_AssociatedTableName = value; this.OnPropertyChanged(new PropertyChangedEventArgs("AssociatedTableName")); }
        }

        private string mstr_AssociatedColumnName = "";
        public string AssociatedColumnName
        {
            get { return mstr_AssociatedColumnName; }
            set { 
                mstr_AssociatedColumnName = value; 
                this.OnPropertyChanged(new PropertyChangedEventArgs("AssociatedColumnName"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("HasAssociatedData"));
            }
        }

        /// <summary>
        /// Computed again on every read from AssociatedColumnName. The field only holds the last
        /// result and is overwritten each time.
        /// </summary>
        private  Boolean mbol_HasAssociatedData = false;
        public Boolean HasAssociatedData
        {
            get 
            {
                // Null and empty count as no association, but a whitespace-only name counts as
                // one.
                if (!String.IsNullOrEmpty(this.AssociatedColumnName))
                {
                    mbol_HasAssociatedData = true;
                }
                else
                {
                    mbol_HasAssociatedData = false;
                }
                return mbol_HasAssociatedData; 
            }
        }

        private FilterComparerEnum mobj_FilterComparer = FilterComparerEnum.EqualTo;
        public FilterComparerEnum FilterComparer
        {
            get { return mobj_FilterComparer; }
            set { 
                mobj_FilterComparer = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("FilterComparer"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("FilterComparerSQLValue"));
            }
        }

        /// <summary>
        /// Returns only the operator text. The LIKE forms come padded with spaces and the symbol
        /// forms do not. No wildcards are added for StartsWith, Contains or EndsWith here. A value
        /// outside the enum gives "".
        /// </summary>
        public string FilterComparerSQLValue
        {
            get
            {
                switch (this.FilterComparer)
                {
                    case FilterComparerEnum.EqualTo:
                        return "=";

                    case FilterComparerEnum.GreaterThan:
                        return ">";

                    case FilterComparerEnum.GreaterThanOrEqual:
                        return ">=";

                    case FilterComparerEnum.LessThan:
                        return "<";

                    case FilterComparerEnum.LessThanOrEqual:
                        return "<=";

                    case FilterComparerEnum.NotEqualTo:
                        return "<>";

                    case FilterComparerEnum.StartsWith:
                    case FilterComparerEnum.Contains:
                    case FilterComparerEnum.EndsWith:
                        return " LIKE ";

                    case FilterComparerEnum.DoesNotContain:
                        return " NOT LIKE ";

                    default:
                        return "";
                }
            }
        }


        /// <summary>
        /// The same instance is kept across reads and edited in place by the getter below, so
        /// bindings to it see items added and removed rather than a new list.
        /// </summary>
        private WC_ObservableCollection<WC_NameNameValue> mobj_AvailableFilterComparers = new WC_ObservableCollection<WC_NameNameValue>();
        public WC_ObservableCollection<WC_NameNameValue> AvailableFilterComparers
        {
            // Each read rebuilds one fresh WC_NameNameValue per enum name, then edits the stored
            // collection to match DisplayDataType: it adds the missing allowed entries and removes
            // the disallowed ones. Because reading changes the collection, the DataType setter
            // raises this property's change to make a bound view re-read it.
            get 
            {
                WC_NameNameValue  NNVContains = null;
                WC_NameNameValue  NNVDoesNotContain = null;
                WC_NameNameValue  NNVEqualTo = null;
                WC_NameNameValue  NNVGreaterThan = null;
                WC_NameNameValue  NNVGreaterThanOrEqual = null;
                WC_NameNameValue  NNVLessThan = null;
                WC_NameNameValue  NNVLessThanOrEqual = null;
                WC_NameNameValue  NNVNotEqualTo = null;
                WC_NameNameValue  NNVStartsWith = null;
                WC_NameNameValue  NNV = null;
                // Each entry uses the enum name as both its Name and its value. Name is the key
                // that the add and remove helpers match on.
                foreach (object o in Enum.GetNames(typeof(FilterComparerEnum)))
                {
                    String strDisplay = "";
                    switch (o.ToString())
                    {
                        case "Contains":
                            strDisplay = "Contains";
                            NNVContains = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "DoesNotContain":
                            strDisplay = "Does Not Contain";
                            NNVDoesNotContain = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "EqualTo":
                            strDisplay = "Equal To";
                            NNVEqualTo = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "GreaterThan":
                            strDisplay = "Greater Than";
                            NNVGreaterThan = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "GreaterThanOrEqual":
                            strDisplay = "Greater Than Or Equal To";
                            NNVGreaterThanOrEqual = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "LessThan":
                            strDisplay = "Less Than";
                            NNVLessThan = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "LessThanOrEqual":
                            strDisplay = "Less Than Or Equal To";
                            NNVLessThanOrEqual = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "NotEqualTo":
                            strDisplay = "Not Equal To";
                            NNVNotEqualTo = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        case "StartsWith":
                            strDisplay = "Starts With";
                            NNVStartsWith = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                        // Enum names with no case of their own are held in NNV, which none of the
                        // lists below use.
                        default:
                            strDisplay = o.ToString();
                            NNV = new WC_NameNameValue(o.ToString(), strDisplay, o);
                            break;
                    }
                }



                // When DisplayDataType is "" (no DataType) or any other label, no case matches and
                // the collection comes back unchanged, which on first use means empty.
                switch (this.DisplayDataType)
                {

                    case "True-False":
                        List<WC_NameNameValue> listInclusion = new List<WC_NameNameValue>();
                        listInclusion.Add(NNVEqualTo);

                        List<WC_NameNameValue> listExclusion = new List<WC_NameNameValue>();
                        listExclusion.Add(NNVContains);
                        listExclusion.Add(NNVDoesNotContain);
                        listExclusion.Add(NNVGreaterThan);
                        listExclusion.Add(NNVGreaterThanOrEqual);
                        listExclusion.Add(NNVLessThan);
                        listExclusion.Add(NNVLessThanOrEqual);
                        listExclusion.Add(NNVNotEqualTo);
                        listExclusion.Add(NNVStartsWith);


                        // Trace, coming from a String field with 5 entries: 5 > 1, so EqualTo is
                        // removed and then appended again as a fresh instance. Removing the 4
                        // exclusions then leaves just EqualTo.
                        if (mobj_AvailableFilterComparers.Count > 1)
                        {
                            this.RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, listInclusion);
                        }

                        this.AddNameNameValueToObservableCollection(this.mobj_AvailableFilterComparers, listInclusion);
                        this.RemoveNameNameValueFromObservableCollection(this.mobj_AvailableFilterComparers, listExclusion);

                        break;

                    case "Integer":

                        listInclusion = new List<WC_NameNameValue>();
                        listInclusion.Add(NNVEqualTo);
                        listInclusion.Add(NNVNotEqualTo);
                        listInclusion.Add(NNVLessThan);
                        listInclusion.Add(NNVLessThanOrEqual);
                        listInclusion.Add(NNVGreaterThan);
                        listInclusion.Add(NNVGreaterThanOrEqual);

                        listExclusion = new List<WC_NameNameValue>();
                        listExclusion.Add(NNVContains);
                        listExclusion.Add(NNVDoesNotContain);
                        listExclusion.Add(NNVStartsWith);

                        // Trace, coming from String (5 entries): 5 is not > 6, so nothing is
                        // removed first. The 4 missing ordering comparers are added (9 entries),
                        // and removing Contains, DoesNotContain and StartsWith leaves 6. When the
                        // count is over 6, the kept entries are removed first so they are appended
                        // again in the listed order.
                        if (mobj_AvailableFilterComparers.Count > 6)
                        {
                            this.RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, listInclusion);
                        }

                        this.AddNameNameValueToObservableCollection(this.mobj_AvailableFilterComparers, listInclusion);
                        this.RemoveNameNameValueFromObservableCollection(this.mobj_AvailableFilterComparers, listExclusion);

                        break;

                    case "Decimal":
                        listInclusion = new List<WC_NameNameValue>();
                        listInclusion.Add(NNVEqualTo);
                        listInclusion.Add(NNVNotEqualTo);
                        listInclusion.Add(NNVLessThan);
                        listInclusion.Add(NNVLessThanOrEqual);
                        listInclusion.Add(NNVGreaterThan);
                        listInclusion.Add(NNVGreaterThanOrEqual);

                        listExclusion = new List<WC_NameNameValue>();
                        listExclusion.Add(NNVContains);
                        listExclusion.Add(NNVDoesNotContain);
                        listExclusion.Add(NNVStartsWith);

                        if (mobj_AvailableFilterComparers.Count > 6)
                        {
                            this.RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, listInclusion);
                        }

                        this.AddNameNameValueToObservableCollection(this.mobj_AvailableFilterComparers, listInclusion);
                        this.RemoveNameNameValueFromObservableCollection(this.mobj_AvailableFilterComparers, listExclusion);

                        break;

                    // Follows the same rules as Integer and Decimal: equality and ordering
                    // comparers only, with no text matching.
                    case "Date":
                        listInclusion = new List<WC_NameNameValue>();
                        listInclusion.Add(NNVEqualTo);
                        listInclusion.Add(NNVNotEqualTo);
                        listInclusion.Add(NNVLessThan);
                        listInclusion.Add(NNVLessThanOrEqual);
                        listInclusion.Add(NNVGreaterThan);
                        listInclusion.Add(NNVGreaterThanOrEqual);

                        listExclusion = new List<WC_NameNameValue>();
                        listExclusion.Add(NNVContains);
                        listExclusion.Add(NNVDoesNotContain);
                        listExclusion.Add(NNVStartsWith);

                        if (mobj_AvailableFilterComparers.Count > 6)
                        {
                            this.RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, listInclusion);
                        }

                        this.AddNameNameValueToObservableCollection(this.mobj_AvailableFilterComparers, listInclusion);
                        this.RemoveNameNameValueFromObservableCollection(this.mobj_AvailableFilterComparers, listExclusion);

                        break;

                    // Trace, coming from Integer (6 entries): 6 > 5, so EqualTo and NotEqualTo are
                    // removed and appended again alongside StartsWith, Contains and DoesNotContain
                    // (9 entries). Removing the 4 ordering comparers then leaves 5.
                    case "String":

                        listInclusion = new List<WC_NameNameValue>();
                        listInclusion.Add(NNVEqualTo);
                        listInclusion.Add(NNVNotEqualTo);
                        listInclusion.Add(NNVStartsWith);
                        listInclusion.Add(NNVContains);
                        listInclusion.Add(NNVDoesNotContain);

                        listExclusion = new List<WC_NameNameValue>();
                        listExclusion.Add(NNVGreaterThan);
                        listExclusion.Add(NNVGreaterThanOrEqual);
                        listExclusion.Add(NNVLessThan);
                        listExclusion.Add(NNVLessThanOrEqual);

                        if (mobj_AvailableFilterComparers.Count > 5)
                        {
                            this.RemoveNameNameValueFromObservableCollection(mobj_AvailableFilterComparers, listInclusion);
                        }

                        this.AddNameNameValueToObservableCollection(this.mobj_AvailableFilterComparers, listInclusion);
                        this.RemoveNameNameValueFromObservableCollection(this.mobj_AvailableFilterComparers, listExclusion);

                        break;
                }

                // Returns the stored instance, not a copy.
                return mobj_AvailableFilterComparers;
            }
            // Replacing the instance drops any entries the getter built up. The next read applies
            // the type rules to the new collection.
            set
            {
                this.mobj_AvailableFilterComparers = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AvailableFilterComparers"));
            }
        }


        /// <summary>
        /// Removes every entry in the collection whose Name equals a Name in listNNV. Matches are
        /// gathered first and removed afterwards, so the collection is not changed while it is
        /// being enumerated.
        /// </summary>
        private void RemoveNameNameValueFromObservableCollection(WC_ObservableCollection<WC_NameNameValue> collection, List<WC_NameNameValue> listNNV)
        {
            List<WC_NameNameValue> listToRemove = new List<WC_NameNameValue>();
            foreach (WC_NameNameValue nnvCollection in collection)
            {
                
                foreach (WC_NameNameValue nnvListNNV in listNNV)
                {
                    if (nnvCollection.Name == nnvListNNV.Name)
                    {
                        listToRemove.Add(nnvCollection);
                    }
                }
            }

            foreach (WC_NameNameValue ooo in listToRemove)
            {
                collection.Remove(ooo);
            }
        }

        /// <summary>
        /// Appends, in listNNV order, each entry whose Name is not already in the collection.
        /// Entries already present are left where they are.
        /// </summary>
        private void AddNameNameValueToObservableCollection(WC_ObservableCollection<WC_NameNameValue> collection, List<WC_NameNameValue> listNNV)
        {
            List<WC_NameNameValue> listToAdd = new List<WC_NameNameValue>();
            foreach (WC_NameNameValue nnvListNNV in listNNV)
            {
                Boolean blnAdd = true;
                foreach (WC_NameNameValue nnvCollection in collection)
                {
                    if (nnvListNNV.Name == nnvCollection.Name)
                    {
                        blnAdd = false;
                    }
                }

                if (blnAdd)
                {
                    listToAdd.Add(nnvListNNV);
                }
            }
            foreach (WC_NameNameValue ooo in listToAdd)
            {
                collection.Add(ooo);
            }
        }

        /// <summary>
        /// A separate list of text values. FilterValue below does not read from it.
        /// </summary>
        private WC_ObservableCollection<WC_StringValue> mobj_FilterValues = new WC_ObservableCollection<WC_StringValue>();
        public WC_ObservableCollection<WC_StringValue> FilterValues
        {
            get { return mobj_FilterValues; }
            set { mobj_FilterValues = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValues")); }
        }

        /// <summary>
        /// Returns the typed backing value chosen by DisplayDataType, boxed. An unset DataType, or
        /// any type labeled "String", returns FilterValue_String.
        /// </summary>
        public Object FilterValue
        {
            get 
            {
                switch (this.DisplayDataType)
                {

                    case "True-False":
                        return this.FilterValue_Boolean;

                    case "Integer":
                        return this.FilterValue_Integer;

                    case "Decimal":
                        return this.FilterValue_Double;

                    case "Date":
                        return this.FilterValue_Date;

                    default:
                        return this.FilterValue_String;
                }
            }
        }



        /// <summary>
        /// Defaults to true, so a True-False filter starts as "equal to true" until changed.
        /// </summary>
        private Boolean mobj_FilterValue_Boolean = true;
        public Boolean FilterValue_Boolean
        {
            get { return mobj_FilterValue_Boolean; }
            set { mobj_FilterValue_Boolean = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue_Boolean")); this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue")); }
        }

        private String mobj_FilterValue_String = "";
        
        public String FilterValue_String
        {
            get { return mobj_FilterValue_String; }
            // A null assignment is ignored: the previous text stays and no change is raised.
            set {
                if (value != null)
                {
                    mobj_FilterValue_String = value; 
                    this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue_String"));
                    this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue"));
                }
            }
        }

        /// <summary>
        /// Set to the date of construction, at midnight.
        /// </summary>
        private DateTime mobj_FilterValue_Date = DateTime.Today;

        public DateTime FilterValue_Date
        {
            get { return mobj_FilterValue_Date; }
            set { mobj_FilterValue_Date = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue_Date")); this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue")); }
        }

        private Int32 mobj_FilterValue_Integer = 0;
        public Int32 FilterValue_Integer
        {
            get { return mobj_FilterValue_Integer; }
            set { mobj_FilterValue_Integer = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue_Integer")); this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue")); }
        }

        private Double mobj_FilterValue_Double = 0;

        public Double FilterValue_Double
        {
            get { return mobj_FilterValue_Double; }
            set { mobj_FilterValue_Double = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue_Double")); this.OnPropertyChanged(new PropertyChangedEventArgs("FilterValue")); }
        }

        /// <summary>
        /// Gives the date case as today's date in the current culture's format. Every other case
        /// asks WC_DataStructureBase for the default of DataType and converts it to text.
        /// </summary>
        public string DefaultFilterValue
        {
            get
            {
                if (this.DisplayDataType.ToLower().Trim() == "date")
                {
                    return DateTime.Today.ToString();
                }
                else
                {
                    return WC_DataStructureBase.GetObjectDefaultValue(this.DataType).ToString();
                }
            }
        }

        private SortDirectionEnum mobj_SortDirection = SortDirectionEnum.Ascending;
        public SortDirectionEnum SortDirection
        {
            get { return mobj_SortDirection; }
            set { 
                mobj_SortDirection = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SortDirection"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("SortDirectionSQLValue"));
            }
        }

        /// <summary>
        /// A value outside the enum falls through to "".
        /// </summary>
        public string SortDirectionSQLValue
        {
            get
            {
                switch (this.SortDirection)
                {
                    case SortDirectionEnum.Ascending:
                        return "Asc";
                    case SortDirectionEnum.Descending:
                        return "Desc";
                }

                return "";
            }
        }

        private AndOrJoinEnum mobj_AndOrJoin = AndOrJoinEnum.AndJoin;
        public AndOrJoinEnum AndOrJoin
        {
            get { return mobj_AndOrJoin; }
            set
            {
                mobj_AndOrJoin = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AndOrJoin"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("AndOrJoinSQLValue"));
            }
        }


        /// <summary>
        /// A value outside the enum falls through to "".
        /// </summary>
        public string AndOrJoinSQLValue
        {
            get
            {
                switch (this.AndOrJoin)
                {
                    case AndOrJoinEnum.AndJoin:
                        return "And";
                    case AndOrJoinEnum.OrJoin:
                        return "Or";
                }

                return "";
            }
        }

        /// <summary>
        /// Starts at 1. Unlike the other properties, setting it raises no change notification.
        /// </summary>
        private int mint_FilterGroupID = 1;
        public int FilterGroupID
        {
            get { return mint_FilterGroupID; }
            set { mint_FilterGroupID = value; }
        }

    }
}
