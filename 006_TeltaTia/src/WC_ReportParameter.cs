using System;
using System.Linq;

namespace TeltaTia
{
    /// <summary>
    /// Definition of a report parameter, primarily taken from the report model. Contains 
    /// additional properties related to the user interface, specifically whether the 
    /// parameter is discrete or a range.
    /// 
    /// In a sense, this object crosses over into UI territory, and some might argue it 
    /// therefore doesn't belong here as part of the domain entities. But, it makes sense
    /// to keep this object and the associated WC_ReportParameterValue object next to each 
    /// other so that their list properties can use easily be two-way bound to collections 
    /// in the UI.
    /// 
    /// Another interesting item about this object is that these properties seem to behave more 
    /// like properties you might see in a 'form' which is typically a more full-featured 
    /// feature that reflects how Crystal Reports handles report parameters. A parameter can
    /// not only have a discrete type or range type, it can be 'discrete or range' (basically a checkbox)
    /// to indicate the Parameter allows for single or many values and also report ranges. Also, 
    /// a parameter may allow for custom values in addition to the pre-defined pick list. This 
    /// sounds more like a single record or 'form' rather than a 'grid' where each record 
    /// could never have these properties somewhat in common. Maybe this should be split into 
    /// a 'formal' object that wraps other more typical objects, but eh, less objects to set up 
    /// is good, so I'm keeping the properties here for now.
    /// </summary>
    [Serializable()]
    public class WC_ReportParameter : WC_DataStructureBase
    {


        /// <summary>
        /// Defaults to empty rather than null, because ParameterName_CrystalNameSyntax calls
        /// StartsWith on this field without a null check.
        /// </summary>
        private string mstr_ParameterName = "";
        private string mstr_ReportName = "";
        private string mstr_SubReportName = "";
        private bool mbol_IsSubreportParameter = false;
        private string mstr_Description = "";
        /// <summary>
        /// Null only until ParameterType is first read. That getter then replaces it with
        /// typeof(string).
        /// </summary>
        private Type mobj_ParameterType = null;
        /// <summary>
        /// These collections are created once and exposed only through getters, so bindings always
        /// hold the same instances. Change their contents; never replace them.
        /// </summary>
        private WC_ObservableCollection<WC_ReportParameterValue> mobj_ParameterCurrentValues = new WC_ObservableCollection<WC_ReportParameterValue>();
        private WC_ObservableCollection<object> mobj_ParameterAvailableValues_Discrete = new WC_ObservableCollection<object>();
        private WC_ObservableCollection<object> mobj_ParameterAvailableValues_RangeStart = new WC_ObservableCollection<object>();
        private WC_ObservableCollection<object> mobj_ParameterAvailableValues_RangeEnd = new WC_ObservableCollection<object>();
        /// <summary>
        /// Drives AllowDiscreteValues, AllowRangeValues and AllowDiscreteOrRangeValues, which its
        /// setter re-announces.
        /// </summary>
        private DiscreteOrRangeTypeEnum mobj_DiscreteOrRangeType = DiscreteOrRangeTypeEnum.Discrete;
        /// <summary>
        /// Null means nothing proposed yet. The matching getter swaps null for a type default on
        /// first read.
        /// </summary>
        private object mobj_ProposedCurrentValue_Discrete = null;
        private object mobj_ProposedCurrentValue_RangeStart = null;
        private object mobj_ProposedCurrentValue_RangeEnd = null;
        private bool mbol_AllowMultipleValues = false;
        private bool mbol_AllowCustomValues = false;



        /// <summary>
        /// Whether a parameter takes single values, ranges, or both.
        /// </summary>
        public enum DiscreteOrRangeTypeEnum
        {
            /// <summary>
            /// One value at a time
            /// </summary>
            Discrete = 0,
            /// <summary>
            /// Two values at a time
            /// </summary>
            Range = 1,
            /// <summary>
            /// Either discrete and/or range
            /// </summary>
            DiscreteOrRange = 2
        }



        /// <summary>
        /// Parameter name as defined in the report model.
        /// </summary>
        /// <returns></returns>
        public string ParameterName
        {
            // The getter returns whatever was last assigned, including null.
            get { return mstr_ParameterName; }
            set
            {
                mstr_ParameterName = value;
                // ParameterDisplayName and ParameterName_CrystalNameSyntax are derived from this
                // field. Each needs its own notice or bound screens keep the old text.
                OnPropertyChanged("ParameterName");
                OnPropertyChanged("ParameterDisplayName");
                OnPropertyChanged("ParameterName_CrystalNameSyntax");
            }
        }



        /// <summary>
        /// Display version of the ParameterName
        /// </summary>
        public string ParameterDisplayName
        {
            // Currently identical to ParameterName. It has no setter, so the ParameterName setter
            // raises its change notice.
            get { return mstr_ParameterName; }
        }



        /// <summary>
        /// Used where we need the syntax, {?ParamName}.
        /// </summary>
        public string ParameterName_CrystalNameSyntax
        {
            get
            {
                // Only the "{?" prefix is added, and only when it is missing. A name that already
                // starts with it is returned unchanged, so applying this twice gives the same
                // result. No closing brace is appended.
                if (!mstr_ParameterName.StartsWith("{?"))
                    return "{?" + mstr_ParameterName;
                else
                    return mstr_ParameterName;
            }
        }



        /// <summary>
        /// The name of the report (if any) this parameter belongs to. Parameters without 
        /// a ReportName value are assumed to belong to the main report.
        /// </summary>
        public string ReportName
        {
            get { return mstr_ReportName; }
            set
            {
                mstr_ReportName = value;
                OnPropertyChanged("ReportName");
            }
        }



        /// <summary>
        /// The name of the subreport (if any) this parameter belongs to.
        /// </summary>
        public string SubReportName
        {
            get { return mstr_SubReportName; }
            set
            {
                mstr_SubReportName = value;
                OnPropertyChanged("SubReportName");
            }
        }



        /// <summary>
        /// Whether not this parameter is a subreport parameter.
        /// </summary>
        public bool IsSubreportParameter
        {
            get { return mbol_IsSubreportParameter; }
            set
            {
                mbol_IsSubreportParameter = value;
                OnPropertyChanged("IsSubreportParameter");
            }
        }



        /// <summary>
        /// Description of the parameter as defined in the report model.
        /// </summary>
        /// <returns></returns>
        public string Description
        {
            get { return mstr_Description; }
            set
            {
                mstr_Description = value;
                OnPropertyChanged("Description");
            }
        }



        /// <summary>
        /// The data type of the parameter as defined in the report model.
        /// </summary>
        /// <returns>Type.</returns>
        public Type ParameterType
        {
            // The first read assigns through the setter, not the field. That raises every
            // type-derived notice once. After that the getter never returns null, until null is
            // assigned again.
            get
            {
                // Normal control and data types: Let's be conservative and default 
                // everything to string.
                if (mobj_ParameterType == null)
                    ParameterType = typeof(string);
                
                return mobj_ParameterType;
            }
            set
            {
                // Assigning null is allowed. The next read turns it back into typeof(string).
                mobj_ParameterType = value;
                OnPropertyChanged("ParameterType");
                // Every flag that depends on the type is re-announced here. A new type-derived
                // property must be added to this list too, or bindings will not refresh.
                OnPropertyChanged("ParameterTypeIsString");
                OnPropertyChanged("ParameterTypeIsDate");
                OnPropertyChanged("ParameterTypeIsBoolean");
                OnPropertyChanged("ParameterTypeIsNumber");
                OnPropertyChanged("ParameterTypeIsStringAndHasDefaultValues");
                OnPropertyChanged("ParameterTypeIsDateAndHasDefaultValues");
                OnPropertyChanged("ParameterTypeIsBooleanAndHasDefaultValues");
                OnPropertyChanged("ParameterTypeIsNumberAndHasDefaultValues");
            }
        }



        /// <summary>
        /// Whether the ParameterType is a string
        /// </summary>
        public bool ParameterTypeIsString
        {
            get
            {
                // Exact type comparison: a subclass or nullable type does not count.
                if (ParameterType == null)
                    return false;
                else if (ParameterType == typeof(String))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a string AND it has default values in the report model.
        /// </summary>
        public bool ParameterTypeIsStringAndHasDefaultValues
        {
            get
            {
                // Non-short-circuit &, so both sides are evaluated every time. HasDefaultValues
                // reads both available-value collections.
                if ((ParameterTypeIsString == true) & (HasDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a string and it does not have default values in the 
        /// report model. In this case, the user interface should allow the user to enter 
        /// their own values, or defer to whatever the default value is in the report.
        /// </summary>
        public bool ParameterTypeIsStringAndHasNoDefaultValues
        {
            get
            {
                if ((ParameterTypeIsString == true) & (HasNoDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a date
        /// </summary>
        public bool ParameterTypeIsDate
        {
            get
            {
                if (ParameterType == null)
                    return false;
                else if (ParameterType == typeof(DateTime))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a date AND it has default values in the report model.
        /// </summary>
        public bool ParameterTypeIsDateAndHasDefaultValues
        {
            get
            {
                if ((ParameterTypeIsDate == true) & (HasDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a date and it does not have default values in the 
        /// report model. In this case, the user interface should allow the user to enter 
        /// their own values, or defer to whatever the default value is in the report.
        /// </summary>
        public bool ParameterTypeIsDateAndHasNoDefaultValues
        {
            get
            {
                if ((ParameterTypeIsDate == true) & (HasNoDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a boolean
        /// </summary>
        public bool ParameterTypeIsBoolean
        {
            get
            {
                if (ParameterType == null)
                    return false;
                else if (ParameterType == typeof(Boolean))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a boolean AND it has default values in the report model.
        /// </summary>
        public bool ParameterTypeIsBooleanAndHasDefaultValues
        {
            get
            {
                if ((ParameterTypeIsBoolean == true) & (HasDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a boolean and it does not have default values in the 
        /// report model. In this case, the user interface should allow the user to enter 
        /// their own values, or defer to whatever the default value is in the report.
        /// </summary>
        public bool ParameterTypeIsBooleanAndHasNoDefaultValues
        {
            get
            {
                if ((ParameterTypeIsBoolean == true) & (HasNoDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a number
        /// </summary>
        public bool ParameterTypeIsNumber
        {
            get
            {
                // Only Double, Int32, Int64 and Single count as numbers. Decimal, Int16 and the
                // other numeric types fall outside every type flag.
                if (ParameterType == null)
                    return false;
                else if (ParameterType == typeof(Double))
                    return true;
                else if (ParameterType == typeof(Int32))
                    return true;
                else if (ParameterType == typeof(Int64))
                    return true;
                else if (ParameterType == typeof(Single))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a number AND it has default values in the report model.
        /// </summary>
        public bool ParameterTypeIsNumberAndHasDefaultValues
        {
            get
            {
                if ((ParameterTypeIsNumber == true) & (HasDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the ParameterType is a number and it does not have default values in the 
        /// report model. In this case, the user interface should allow the user to enter 
        /// their own values, or defer to whatever the default value is in the report.
        /// </summary>
        public bool ParameterTypeIsNumberAndHasNoDefaultValues
        {
            get
            {
                if ((ParameterTypeIsNumber == true) & (HasNoDefaultValues == true))
                    return true;
                else
                    return false;
            }
        }



        
        /// <summary>
        /// Whether this report parameter is/are Discrete (single), Range (two), or both
        /// </summary>
        /// <returns>DiscreteOrRangeTypeEnum.</returns>
        public DiscreteOrRangeTypeEnum DiscreteOrRangeType
        {
            // The three Allow* flags are derived from this value and have no setters of their own.
            get { return mobj_DiscreteOrRangeType; }
            set
            {
                mobj_DiscreteOrRangeType = value;
                OnPropertyChanged("DiscreteOrRangeType");
                OnPropertyChanged("AllowRangeValues");
                OnPropertyChanged("AllowDiscreteValues");
                OnPropertyChanged("AllowDiscreteOrRangeValues");
            }
        }



        /// <summary>
        /// The value(s) the user has selected for this parameter. Note this is an observable 
        /// collection to facilitate 'add' and 'remove' calls on the two-way binding.
        /// </summary>
        public WC_ObservableCollection<WC_ReportParameterValue> ParameterCurrentValues
        {
            // Adding to or removing from this collection does not raise CanRemoveCurrentValue,
            // CanAddCurrentValue_Discrete or CanAddCurrentValue_Range. Those are only re-announced
            // when a proposed value changes.
            get { return mobj_ParameterCurrentValues; }
        } 



        /// <summary>
        /// Things like pick list values used in discrete report variables.
        /// </summary>
        public WC_ObservableCollection<object> ParameterAvailableValues_Discrete
        {
            get { return mobj_ParameterAvailableValues_Discrete; }
        }



        /// <summary>
        /// Those values available to the user to be used as start values in a 
        /// paramater list, whether they be from the report model or custom added 
        /// by a user.
        /// </summary>
        public WC_ObservableCollection<object> ParameterAvailableValues_RangeStart
        {
            get { return mobj_ParameterAvailableValues_RangeStart; }
        }



        /// <summary>
        /// Those values available to the user to be used as the end values in a 
        /// paramater list.
        /// </summary>
        public WC_ObservableCollection<object> ParameterAvailableValues_RangeEnd
        {
            get { return mobj_ParameterAvailableValues_RangeEnd; }
        }



        /// <summary>
        /// Value as proposed in a text box or date picker on the user interface, 
        /// but not yet added to the ParameterCurrentValues collection.
        /// </summary>
        public object ProposedCurrentValue_Discrete
        {
            // If the stored value is null, the type default is assigned through the setter, so
            // simply reading this can raise change notices. If GetObjectDefaultValue itself
            // returns null, every read repeats the attempt.
            get
            {
                if (mobj_ProposedCurrentValue_Discrete == null)
                    ProposedCurrentValue_Discrete = GetObjectDefaultValue(ParameterType, true);

                return mobj_ProposedCurrentValue_Discrete;
            }
            set
            {
                // Changing the proposal changes the answer of every Can* check, so all three are
                // re-announced.
                mobj_ProposedCurrentValue_Discrete = value;
                OnPropertyChanged("ProposedCurrentValue_Discrete");
                OnPropertyChanged("CanAddCurrentValue_Discrete");
                OnPropertyChanged("CanAddCurrentValue_Range");
                OnPropertyChanged("CanRemoveCurrentValue");
            }
        }



        /// <summary>
        /// Value as proposed in a text box or date picker on the user interface, 
        /// but not yet added to the ParameterCurrentValues collection.
        /// </summary>
        public object ProposedCurrentValue_RangeStart
        {
            // Same lazy default as ProposedCurrentValue_Discrete. The range start and range end
            // are defaulted independently.
            get
            {
                if (mobj_ProposedCurrentValue_RangeStart == null)
                    ProposedCurrentValue_RangeStart = GetObjectDefaultValue(ParameterType, true);

                return mobj_ProposedCurrentValue_RangeStart;
            }
            set
            {
                mobj_ProposedCurrentValue_RangeStart = value;
                OnPropertyChanged("ProposedCurrentValue_RangeStart");
                OnPropertyChanged("CanAddCurrentValue_Discrete");
                OnPropertyChanged("CanAddCurrentValue_Range");
                OnPropertyChanged("CanRemoveCurrentValue");
            }
        }



        /// <summary>
        /// Value as proposed in a text box or date picker on the user interface, 
        /// but not yet added to the ParameterCurrentValues collection.
        /// </summary>
        public object ProposedCurrentValue_RangeEnd
        {
            get
            {
                if (mobj_ProposedCurrentValue_RangeEnd == null)
                    ProposedCurrentValue_RangeEnd = GetObjectDefaultValue(ParameterType, true);

                return mobj_ProposedCurrentValue_RangeEnd;
            }
            set
            {
                mobj_ProposedCurrentValue_RangeEnd = value;
                OnPropertyChanged("ProposedCurrentValue_RangeEnd");
                OnPropertyChanged("CanAddCurrentValue_Discrete");
                OnPropertyChanged("CanAddCurrentValue_Range");
                OnPropertyChanged("CanRemoveCurrentValue");
            }
        }



        /// <summary>
        /// True if the user may enter multiple values for this parameter (if a list is 
        /// provided in the user interface). Some parameters are designed to accept 
        /// multiple values (meaning the ParameterCurrentValues collection can have more 
        /// than one WC_ReportParameterValue object). Other parameter models don't allow
        /// multiple values.
        /// </summary>
        public bool AllowMultipleValues
        {
            // Only consulted when ParameterCurrentValues already has an entry. The first value can
            // always be added, whatever this flag says.
            get { return mbol_AllowMultipleValues; }
            set
            {
                mbol_AllowMultipleValues = value;
                OnPropertyChanged("AllowMultipleValues");
            }
        }



        /// <summary>
        /// True if the user is allowed to enter their own values for this parameter (if a 
        /// list is provided in the user interface). This is actually a property of the 
        /// report model.
        /// </summary>
        public bool AllowCustomValues
        {
            get { return mbol_AllowCustomValues; }
            set
            {
                mbol_AllowCustomValues = value;
                OnPropertyChanged("AllowCustomValues");
            }
        }



        /// <summary>
        /// Whether the report parameter is managed as discrete values only.
        /// </summary>
        public bool AllowDiscreteValues
        {
            get
            {
                // Non-short-circuit |. DiscreteOrRange satisfies both this flag and
                // AllowRangeValues.
                if ((DiscreteOrRangeType == DiscreteOrRangeTypeEnum.Discrete) | 
                    (DiscreteOrRangeType == DiscreteOrRangeTypeEnum.DiscreteOrRange))
                    return true;
                else
                    return false;

            }
        }



        /// <summary>
        /// Whether the report parameter is managed as a range.
        /// </summary>
        public bool AllowRangeValues
        {
            get
            {
                if ((DiscreteOrRangeType == DiscreteOrRangeTypeEnum.Range) | 
                    (DiscreteOrRangeType == DiscreteOrRangeTypeEnum.DiscreteOrRange))
                    return true;
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the report parameter is managed as discrete or a range.
        /// </summary>
        public bool AllowDiscreteOrRangeValues
        {
            get
            {
                if (DiscreteOrRangeType == DiscreteOrRangeTypeEnum.DiscreteOrRange)
                    return true;
                else
                    return false;
            }
        }



        // return whether the report parameter contains default primary and/or secondary values.
        public bool HasDefaultValues
        {
            // Only the discrete list and the range-start list are counted. A range-end list on its
            // own does not make this true.
            get
            {
                if ((ParameterAvailableValues_Discrete.Count > 0) | (ParameterAvailableValues_RangeStart.Count > 0))
                {
                    // Date parameters are treated as having no default list values
                    if (ParameterTypeIsDate == true)
                        return false;
                    else                        
                        return true;
                }
                else
                    return false;
            }
        }



        /// <summary>
        /// Whether the report parameter has no default values (no primary or secondary values) 
        /// exposed as part of the report model. In this case, the user interface should allow
        /// the user to enter their own values, or defer to whatever the default value is in the report.
        /// </summary>
        public bool HasNoDefaultValues
        {
            // Always the exact negation, so for any one type the "HasDefaultValues" and
            // "HasNoDefaultValues" variants cannot both be true.
            get { return (HasDefaultValues == false); }
        }



        /// <summary>
        /// Return true if the user interface should allow the addition of a discrete value.
        /// </summary>
        /// <returns>bool.</returns>
        public bool CanAddCurrentValue_Discrete
        {
            get
            {
                // Reading ProposedCurrentValue_Discrete here fills in the type default first, so
                // this is false only when that default is null.
                if (ProposedCurrentValue_Discrete != null)
                {
                    //make sure value is the same type as is expected
                    if (ParameterTypeIsBoolean == true)
                    {
                        bool bol = false;
                        // Validation goes through ToString and parsing, so a string such as "true"
                        // is accepted as well as a real Boolean.
                        if (Boolean.TryParse(ProposedCurrentValue_Discrete.ToString(), out bol) == false)
                            return false;
                    }
                    if (ParameterTypeIsDate == true)
                    {
                        DateTime dte;
                        dte = new DateTime();
                        // DateTime.TryParse uses the current culture. The same text can pass on
                        // one machine and fail on another.
                        if (DateTime.TryParse(ProposedCurrentValue_Discrete.ToString(), out dte) == false)
                            return false;
                    }
                    if (ParameterTypeIsNumber == true)
                    {
                        double dbl = 0;
                        // All number types are parsed as double. "2.5" passes for an Int32 or
                        // Int64 parameter, and so do values outside the Int32 range.
                        if (Double.TryParse(ProposedCurrentValue_Discrete.ToString(), out dbl) == false)
                            return false;
                    }

                    // Type checks come before the count check, so an unparsable value is rejected
                    // even when the list is empty.
                    if (ParameterCurrentValues.Count > 0)
                    {
                        // Some parameters allow only one, single value
                        if (AllowMultipleValues == true)
                            return true;
                        else
                            return false;
                    }
                    else
                        return true;
                }
                else
                    return false;
            }
        }



        /// <summary>
        /// Return true if the user interface should allow the addition of ranged values.
        /// </summary>
        /// <returns>bool.</returns>
        public bool CanAddCurrentValue_Range
        {
            get
            {
                // Non-short-circuit &. Both getters run, so both range ends receive their defaults
                // even when the first one is null.
                if ((ProposedCurrentValue_RangeStart != null) & 
                    (ProposedCurrentValue_RangeEnd != null))
                {
                    //make sure value is the same type as is expected
                    if (ParameterTypeIsBoolean == true)
                    {
                        bool bol = false;
                        // Both ends must parse. The same variable receives each result and is then
                        // discarded; only the success flags matter.
                        if (Boolean.TryParse(ProposedCurrentValue_RangeStart.ToString(), out bol) == false)
                            return false;
                        if (Boolean.TryParse(ProposedCurrentValue_RangeEnd.ToString(), out bol) == false)
                            return false;
                    }
                    if (ParameterTypeIsDate == true)
                    {
                        DateTime dte;
                        dte = new DateTime();
                        if (DateTime.TryParse(ProposedCurrentValue_RangeStart.ToString(), out dte) == false)
                            return false;
                        if (DateTime.TryParse(ProposedCurrentValue_RangeEnd.ToString(), out dte) == false)
                            return false;
                    }
                    if (ParameterTypeIsNumber == true)
                    {
                        double dbl = 0;
                        // Start and end are only checked for type. Their order is not compared, so
                        // a start above the end still passes.
                        if (Double.TryParse(ProposedCurrentValue_RangeStart.ToString(), out dbl) == false)
                            return false;
                        if (Double.TryParse(ProposedCurrentValue_RangeEnd.ToString(), out dbl) == false)
                            return false;
                    }

                    // A whole range counts as one entry, and the same single-value rule applies as
                    // for discrete values.
                    if (ParameterCurrentValues.Count > 0)
                    {
                        // Some parameters allow only one, single value
                        if (AllowMultipleValues == true)
                            return true;
                        else
                            return false;
                    }
                    else
                        return true;
                }
                else
                    return false;
            }
        }



        /// <summary>
        /// Return true if there's anything to remove.
        /// </summary>
        /// <returns>bool.</returns>
        public bool CanRemoveCurrentValue
        {
            get
            {
                // Only checks that the list has entries. Nothing here says which entry is
                // selected.
                if (ParameterCurrentValues.Count > 0)
                    return true;
                else
                    return false;
            }
        }
    }
}
