/*
 * Holds one chosen value for a report parameter, either a single value or a start/end pair, along
 * with its data type and how it should be edited. The type can be set as a Type or as a type-name
 * string. Setting the string also resolves ParameterType and, if no control has been chosen yet,
 * picks a UIControlType. UIControlType, DisplayDataType and DataTypeAsString fill their backing
 * fields from one another when read, so what each returns can depend on which one was read or set
 * first. Setters that notify pass only their own property's name.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace TeltaTia
{
    [Serializable()]
    public class WC_ReportParameterValue : WC_DataStructureBase
    {


        private string mstr_ParameterName = "";
        /// <summary>
        /// This enum is defined on WC_ReportParameter. Any value other than Discrete, including
        /// DiscreteOrRange, makes DisplayValue format the start/end pair.
        /// </summary>
        private WC_ReportParameter.DiscreteOrRangeTypeEnum mobj_DiscreteOrRangeType = WC_ReportParameter.DiscreteOrRangeTypeEnum.Discrete;
        /// <summary>
        /// The three value fields start as plain object instances rather than null, so the null
        /// checks in DisplayValue do not catch a fresh instance. For such an instance,
        /// object.ToString yields "System.Object".
        /// </summary>
        private object mobj_ParameterValueDiscrete = new object();
        private object mobj_ParameterValueRangeStart = new object();
        private object mobj_ParameterValueRangeEnd = new object();
        /// <summary>
        /// Stays null until ParameterType or DataTypeAsString is set. The DataTypeAsString getter
        /// needs it to be non-null whenever the stored type string is blank.
        /// </summary>
        private Type mobj_ParameterType = null;
        private WC_CustomField.UIControlTypeEnum mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Undefined;
        private string mstr_DataTypeAsString = "";
        private string mstr_DisplayDataType = "";
        /// <summary>
        /// Captured once from the local date when the instance is built and not recomputed
        /// afterwards.
        /// </summary>
        private DateTime mdte_AnchorDate = DateTime.Today;
        private bool mbol_UseRelativeDates = false;



        /// <summary>
        /// Parameter name as defined in the report model.
        /// </summary>
        /// <returns></returns>
        public string ParameterName
        {
            get { return mstr_ParameterName; }
            set
            {
                mstr_ParameterName = value;
                OnPropertyChanged("ParameterName");
            }
        }



        /// <summary>
        /// The data type of the parameter as defined in the report model.
        /// </summary>
        /// <returns>Type.</returns>
        public Type ParameterType
        {
            get { return mobj_ParameterType; }
            set
            {
                mobj_ParameterType = value;
                OnPropertyChanged("ParameterType");
            }
        }



        /// <summary>
        /// Property to return an appropriate value to display in a combo box.
        /// </summary>
        public string DisplayValue
        {
            get
            {
                // Only Discrete takes this branch. Range and DiscreteOrRange both fall to the
                // range formatting below.
                if (DiscreteOrRangeType == WC_ReportParameter.DiscreteOrRangeTypeEnum.Discrete)
                {
                    if (ParameterValueDiscrete == null)
                        return "";
                    else
                    {
                        // Only an exact DateTime type gets short-date formatting, which follows
                        // the current culture. Convert.ToDateTime accepts a DateTime or a
                        // parseable string.
                        if (ParameterType == typeof(DateTime))
                            return Convert.ToDateTime(ParameterValueDiscrete).ToShortDateString();
                        else
                            return ParameterValueDiscrete.ToString();
                    }
                }
                else
                {
                    // Both ends must be non-null, or the result is empty. With a start of 5 and an
                    // end of 10 on a non-date type, the result is "5 - 10".
                    if ((ParameterValueRangeStart == null) ||
                        (ParameterValueRangeEnd == null))
                        return "";
                    else
                    {
                        if (ParameterType == typeof(DateTime))
                            return Convert.ToDateTime(ParameterValueRangeStart).ToShortDateString() + 
                                " - " + Convert.ToDateTime(ParameterValueRangeEnd).ToShortDateString();
                        else
                            return ParameterValueRangeStart.ToString() + " - " + ParameterValueRangeEnd.ToString();
                    }
                }
            }
        }



        
        /// <summary>
        /// Whether this report parameter is/are Discrete (single), Range (two), or both
        /// </summary>
        /// <returns>DiscreteOrRangeTypeEnum.</returns>
        public WC_ReportParameter.DiscreteOrRangeTypeEnum DiscreteOrRangeType
        {
            get { return mobj_DiscreteOrRangeType; }
            // Unlike the other setters, this one raises no change notification. No setter here
            // raises one for DisplayValue, so a bound display must be refreshed some other way.
            set { mobj_DiscreteOrRangeType = value; }
        }



        public object ParameterValueDiscrete
        {
            get { return mobj_ParameterValueDiscrete; }
            set
            {
                mobj_ParameterValueDiscrete = value;
                OnPropertyChanged("ParameterValueDiscrete");
            }
        }



        public object ParameterValueRangeStart
        {
            get { return mobj_ParameterValueRangeStart; }
            set 
            { 
                mobj_ParameterValueRangeStart = value;
                OnPropertyChanged("ParameterValueRangeStart");
            }
        }



        public object ParameterValueRangeEnd
        {
            get { return mobj_ParameterValueRangeEnd; }
            set 
            { 
                mobj_ParameterValueRangeEnd = value;
                OnPropertyChanged("ParameterValueRangeEnd");
            }
        }



        public DateTime AnchorDate
        {
            get { return mdte_AnchorDate; }
            set
            {
                mdte_AnchorDate = value;
                OnPropertyChanged("AnchorDate");
            }
        }



        public bool UseRelativeDates
        {
            get { return mbol_UseRelativeDates; }
            set
            {
                mbol_UseRelativeDates = value;
                OnPropertyChanged("UseRelativeDates");
            }
        }



        /// <summary>
        /// Field property: Specifies the type of control (or editing experience) to be associated 
        /// with the field when being displayed in the user interface.
        /// </summary>
        /// <value>The cfield control type.</value>
        public WC_CustomField.UIControlTypeEnum UIControlType
        {
            get
            {
                // Get the control type based on the display data type first, falling back to 
                // the .NET data type.
                if (mobj_UIControlType == WC_CustomField.UIControlTypeEnum.Undefined)
                {
                    // This reads the backing field, not the DisplayDataType getter, because that
                    // getter rewrites the field from the control type. Reading the field keeps the
                    // text stored through the setter as the value matched here.
                    switch (mstr_DisplayDataType.Trim().ToLower().Trim())
                    {
                        // Matching ignores case and surrounding spaces. For example, a stored "
                        // Number (Decimal) " becomes "number (decimal)" and maps to
                        // NumberInputDecimal.
                        case "text":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine;
                            break;
                        case "text (multi-line)":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxMultiLine;
                            break;
                        case "number (decimal)":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputDecimal;
                            break;
                        case "number (no decimal)":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal;
                            break;
                        case "yes-no":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Checkbox;
                            break;
                        case "dropdownlist":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.DropdownList;
                            break;
                        default:
                            // The DataTypeAsString getter may first fill the type string from
                            // ParameterType. Matching is exact and case-sensitive, so names such
                            // as "System.Int64" or "System.DateTime" fall to the single-line
                            // textbox.
                            switch (DataTypeAsString)
                            {
                                case "System.String":
                                    mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine;
                                    break;
                                case "System.Double":
                                    mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputDecimal;
                                    break;
                                case "System.Int32":
                                    mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal;
                                    break;
                                case "System.Boolean":
                                    mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Checkbox;
                                    break;
                                default:
                                    mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine;
                                    break;
                            }

                            break;
                    }

                }


                // The derived value stays in the field. Once it is anything but Undefined, later
                // changes to the display text or type string no longer affect it.
                return mobj_UIControlType;
            }
            // No notification is raised here. Assigning Undefined makes the next read derive the
            // control type again.
            set { mobj_UIControlType = value; }
        }



        /// <summary>
        /// .NET data type of the field as a string. We use strings because they're friendly, easy to store 
        /// and render, pass, etc... For example, "System.String"
        /// </summary>
        /// <value>The type of the cfield data.</value>
        public string DataTypeAsString
        {
            get
            {
                // A blank string is filled from the Type's full name, for example "System.Double",
                // and kept. Later ParameterType changes do not update a string already stored.
                if (string.IsNullOrEmpty(mstr_DataTypeAsString.Trim()))
                    mstr_DataTypeAsString = mobj_ParameterType.ToString();

                return mstr_DataTypeAsString;
            }
            set
            {
                mstr_DataTypeAsString = value;

                // Type.GetType returns null for a name it cannot resolve. Types outside the core
                // library need an assembly-qualified name to resolve.
                mobj_ParameterType = Type.GetType(mstr_DataTypeAsString);


                // Get the control type based on the data type, unless a control type 
                // has already been chosen.
                if (mobj_UIControlType == WC_CustomField.UIControlTypeEnum.Undefined)
                {

                    // This mapping matches the fallback mapping in the UIControlType getter, so
                    // the two must be changed together.
                    switch (mstr_DataTypeAsString)
                    {
                        case "System.String":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine;
                            break;
                        case "System.Double":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputDecimal;
                            break;
                        case "System.Int32":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal;
                            break;
                        case "System.Boolean":
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.Checkbox;
                            break;
                        default:
                            mobj_UIControlType = WC_CustomField.UIControlTypeEnum.TextboxSingleLine;
                            break;
                    }
                }


                // Only this property's name is announced, even though ParameterType and
                // UIControlType may have changed as well.
                OnPropertyChanged("DataTypeAsString");
            }
        }



        /// <summary>
        /// Field property: Returns the human friendly name of the data type.
        /// </summary>
        /// <value>The cfield data type.</value>
        public string DisplayDataType
        {
            get
            {
                // Derive the display name from the control type, falling back to the 
                // .NET data type.
                switch (mobj_UIControlType)
                {
                    // This reads the field, not the UIControlType getter, so no control type is
                    // derived here. While it is still Undefined, the default branch runs instead.
                    case WC_CustomField.UIControlTypeEnum.TextboxSingleLine:
                        mstr_DisplayDataType = "Text";
                        break;
                    case WC_CustomField.UIControlTypeEnum.TextboxMultiLine:
                        mstr_DisplayDataType = "Text (Multi-Line)";
                        break;
                    case WC_CustomField.UIControlTypeEnum.NumberInputDecimal:
                        mstr_DisplayDataType = "Number (Decimal)";
                        break;
                    case WC_CustomField.UIControlTypeEnum.NumberInputNoDecimal:
                        mstr_DisplayDataType = "Number (No Decimal)";
                        break;
                    case WC_CustomField.UIControlTypeEnum.Checkbox:
                        mstr_DisplayDataType = "Yes-No";
                        break;
                    case WC_CustomField.UIControlTypeEnum.DropdownList:
                        mstr_DisplayDataType = "Drop Down List";
                        break;
                    default:
                        // Unlike the switches on the type string above, this comparison lowercases
                        // first. "System.String" and "system.string" both give "Text".
                        switch (DataTypeAsString.ToLower().Trim())
                        {
                            case "system.string":
                                mstr_DisplayDataType = "Text";
                                break;
                            case "system.double":
                                mstr_DisplayDataType = "Number (Decimal)";
                                break;
                            case "system.int32":
                                mstr_DisplayDataType = "Number (No Decimal)";
                                break;
                            case "system.boolean":
                                mstr_DisplayDataType = "Yes-No";
                                break;
                            default:
                                mstr_DisplayDataType = "Text";
                                break;
                        }
                        break;
                }

                // Each read overwrites the stored text. For example, with the control still
                // Undefined and a type of "System.String", a stored "Text (Multi-Line)" becomes
                // "Text". Reading UIControlType before this getter lets the stored text choose the
                // control.
                return mstr_DisplayDataType;
            }
            set
            {
                // The stored text is not used to set the control type here. That only happens when
                // UIControlType is next read while still Undefined.
                mstr_DisplayDataType = value;
                OnPropertyChanged("DisplayDataType");
            }
        }

        /// <summary>
        /// UIControlType enum converted into a string for serialization and related purposes.
        /// </summary>
        public string UIControlTypeAsString
        {
            get
            {
                // Going through the getter triggers control-type derivation if needed, then
                // returns the enum member's name, such as "Checkbox".
                string str = Enum.GetName(typeof(WC_CustomField.UIControlTypeEnum), UIControlType);
                return str;
            }
            set
            {
                // Enum.Parse is case-sensitive here and throws for a name that isn't a member. The
                // result goes straight into the field, with no notification.
                Object obj = Enum.Parse(typeof(WC_CustomField.UIControlTypeEnum), value);
                mobj_UIControlType = (WC_CustomField.UIControlTypeEnum)obj;
            }
        }



        /// <summary>
        /// Returns true if the user interface should display the value as a drop down list.
        /// </summary>
        public bool IsDropDownList
        {
            get
            {
                // This uses the getter, so derivation may run first. DropdownList comes only from
                // the display text "dropdownlist" or from a direct assignment, never from a type
                // string.
                if (UIControlType == WC_CustomField.UIControlTypeEnum.DropdownList)
                    return true;
                else
                    return false;
            }
        }

    }
}
