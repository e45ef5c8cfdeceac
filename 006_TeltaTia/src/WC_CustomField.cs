/*
 * Describes one user-defined field and works out which input control should edit it. It does so
 * from three linked pieces of state: a control type, a display label, and a .NET data type kept
 * both as a Type and as its name string. UIControlType resolves lazily and caches: while it is
 * unset, it is derived from the stored label and then from the type name. In the other direction,
 * the DisplayDataType getter rewrites its label from the control on every read, and the DataType
 * and DataTypeAsString setters re-derive the control, so the order of assignments decides the
 * result.
 */
using System;
using System.Web;
using System.Linq;
using System.CodeDom;
using Newtonsoft.Json;
using System.CodeDom.Compiler;
using System.Collections.Generic;


namespace TeltaTia
{
    public class WC_CustomField: WC_DataStructureBase
    {
        public WC_CustomField(): base()
        {
        }
        /// <summary>
        /// Undefined marks that no control has been chosen or derived yet; the UIControlType getter
        /// replaces it on the first read.
        /// </summary>
        private UIControlTypeEnum mobj_UIControlType = UIControlTypeEnum.Undefined;
        /// <summary>
        /// Defaults to string, so an untouched field reports its type name as System.String and
        /// resolves to a single-line textbox.
        /// </summary>
        private Type mobj_DataType = typeof(string);
        public UIControlTypeEnum UIControlType
        {
            // Determines the control from DisplayDataType, falling back to DataTypeAsString.
            get
            {
                // Derivation runs only while the field is Undefined. After that the cached value
                // is returned even if the label or the type changes, until a setter overwrites it.
                if (this.mobj_UIControlType == UIControlTypeEnum.Undefined)
                {
                    // Reads the raw label field rather than the DisplayDataType property, so a
                    // label just stored by its setter counts. Matching ignores case and outer
                    // spaces: " Yes-No " becomes "yes-no" and gives Checkbox.
                    switch (this.mstr_DisplayDataType.Trim().ToLower().Trim())
                    {
                        case "text":
                            this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                            break;
                        case "text (multi-line)":
                            this.mobj_UIControlType = UIControlTypeEnum.TextboxMultiLine;
                            break;
                        case "number (decimal)":
                            this.mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal;
                            break;
                        case "number (no decimal)":
                            this.mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal;
                            break;
                        case "yes-no":
                            this.mobj_UIControlType = UIControlTypeEnum.Checkbox;
                            break;
                        case "drop down list":
                            this.mobj_UIControlType = UIControlTypeEnum.DropdownList;
                            break;
                        default:
                            // A label that matches none of the cases falls back to the exact,
                            // case-sensitive type name; with the default string type this is
                            // "System.String", which gives TextboxSingleLine.
                            switch (this.DataTypeAsString)
                            {
                                case "System.String":
                                    this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                                    break;
                                case "System.Double":
                                    this.mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal;
                                    break;
                                case "System.Int32":
                                    this.mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal;
                                    break;
                                case "System.Boolean":
                                    this.mobj_UIControlType = UIControlTypeEnum.Checkbox;
                                    break;
                                // Any other type, such as System.DateTime, gets a single-line
                                // textbox.
                                default:
                                    this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                                    break;
                            }
                            break;
                    }
                }
                return this.mobj_UIControlType;
            }
            set
            {
                // Stores the value as is, without a notification; assigning Undefined makes the
                // next read derive the control again.
                this.mobj_UIControlType = value;
            }
        }
        /// <summary>
        /// Newtonsoft skips this Type-valued property; the type travels as DataTypeAsString, whose
        /// setter rebuilds DataType when the JSON is read back.
        /// </summary>
        [JsonIgnore()]
        public Type DataType
        {
            get
            {
                return this.mobj_DataType;
            }
            set
            {
                // Only the Type field changes here. mstr_DataTypeAsString keeps any name it
                // already holds and is rebuilt from this type only while it is blank.
                this.mobj_DataType = value;
                // Calls the DisplayDataType getter, which first rewrites the label from the
                // current control, so an existing control maps back to itself. With the control
                // Undefined and the type Double, the getter yields "Number (Decimal)", which
                // becomes NumberInputDecimal here.
                switch (this.DisplayDataType.Trim().ToLower().Trim())
                {
                    case "text":
                        this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                        break;
                    case "text (multi-line)":
                        this.mobj_UIControlType = UIControlTypeEnum.TextboxMultiLine;
                        break;
                    case "number (decimal)":
                        this.mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal;
                        break;
                    case "number (no decimal)":
                        this.mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal;
                        break;
                    case "yes-no":
                        this.mobj_UIControlType = UIControlTypeEnum.Checkbox;
                        break;
                    default:
                        switch (this.DataTypeAsString)
                        {
                            case "System.String":
                                this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                                break;
                            case "System.Double":
                                this.mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal;
                                break;
                            case "System.Int32":
                                this.mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal;
                                break;
                            case "System.Boolean":
                                this.mobj_UIControlType = UIControlTypeEnum.Checkbox;
                                break;
                            default:
                                this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                                break;
                        }
                        break;
                }
            }
        }
        private string mstr_DataTypeAsString = "";
        public string DataTypeAsString
        {
            get
            {
                // A blank or whitespace-only name counts as unset and is filled from the Type; for
                // example, typeof(int) gives "System.Int32".
                if (string.IsNullOrEmpty(this.mstr_DataTypeAsString.Trim()))
                {
                    this.mstr_DataTypeAsString = this.mobj_DataType.ToString();
                }
                return this.mstr_DataTypeAsString;
            }
            set
            {
                this.mstr_DataTypeAsString = value;
                // Type.GetType resolves framework names such as System.Int32 and returns null for
                // a name it cannot find.
                this.mobj_DataType = Type.GetType(this.mstr_DataTypeAsString);
                // A control that was already chosen is kept. Otherwise the exact name picks it, so
                // "System.Double" gives NumberInputDecimal while "system.double" falls through to
                // TextboxSingleLine.
                if (this.mobj_UIControlType == UIControlTypeEnum.Undefined)
                {
                    switch (this.mstr_DataTypeAsString)
                    {
                        case "System.String":
                            this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                            break;
                        case "System.Double":
                            this.mobj_UIControlType = UIControlTypeEnum.NumberInputDecimal;
                            break;
                        case "System.Int32":
                            this.mobj_UIControlType = UIControlTypeEnum.NumberInputNoDecimal;
                            break;
                        case "System.Boolean":
                            this.mobj_UIControlType = UIControlTypeEnum.Checkbox;
                            break;
                        default:
                            this.mobj_UIControlType = UIControlTypeEnum.TextboxSingleLine;
                            break;
                    }
                }
                // One assignment changes both the name and the Type, so both are announced.
                this.OnPropertyChanged("DataTypeAsString");
                this.OnPropertyChanged("DataType");
            }
        }

        private string mstr_DisplayDataType = "";
        public string DisplayDataType
        {
            get
            {
                // Every branch overwrites the label field from the control field, so a value
                // stored by the setter survives only until the next read of this property.
                switch (this.mobj_UIControlType)
                {
                    case UIControlTypeEnum.TextboxSingleLine:
                        this.mstr_DisplayDataType = "Text";
                        break;
                    case UIControlTypeEnum.TextboxMultiLine:
                        this.mstr_DisplayDataType = "Text (Multi-Line)";
                        break;
                    case UIControlTypeEnum.NumberInputDecimal:
                        this.mstr_DisplayDataType = "Number (Decimal)";
                        break;
                    case UIControlTypeEnum.NumberInputNoDecimal:
                        this.mstr_DisplayDataType = "Number (No Decimal)";
                        break;
                    case UIControlTypeEnum.Checkbox:
                        this.mstr_DisplayDataType = "Yes-No";
                        break;
                    case UIControlTypeEnum.DropdownList:
                        this.mstr_DisplayDataType = "Drop Down List";
                        break;
                    default:
                        // With no control chosen, the label comes from the type name, compared in
                        // lower case here: "System.Boolean" gives "Yes-No". This path does not
                        // cache a control.
                        switch (this.DataTypeAsString.ToLower().Trim())
                        {
                            case "system.string":
                                this.mstr_DisplayDataType = "Text";
                                break;
                            case "system.double":
                                this.mstr_DisplayDataType = "Number (Decimal)";
                                break;
                            case "system.int32":
                                this.mstr_DisplayDataType = "Number (No Decimal)";
                                break;
                            case "system.boolean":
                                this.mstr_DisplayDataType = "Yes-No";
                                break;
                            default:
                                this.mstr_DisplayDataType = "Text";
                                break;
                        }
                        break;
                }
                return this.mstr_DisplayDataType;
            }
            set
            {
                // UIControlType reads this stored label while no control is chosen, so set it
                // before the first UIControlType read for it to take effect.
                this.mstr_DisplayDataType = value;
                this.OnPropertyChanged("DisplayDataType");
            }


        }
        public string UIControlTypeAsString
        {
            get
            {
                // Goes through the UIControlType property, so an unresolved control is derived
                // before its enum name, such as "NumberInputDecimal", is returned.
                dynamic val_EnumNameAsString = Enum.GetName(typeof(UIControlTypeEnum), this.UIControlType);
                return val_EnumNameAsString;
            }
            set
            {
                // Enum.Parse matches names case-sensitively, also accepts numeric text such as "4"
                // for DropdownList, and throws for an unknown name. The result bypasses derivation
                // and raises no notification.
                dynamic val_ValAsEnum = Enum.Parse(typeof(UIControlTypeEnum), value);
                this.mobj_UIControlType = ((UIControlTypeEnum)val_ValAsEnum);
            }
        }


        /// <summary>
        /// Because UI control type is overridable.
        /// </summary>
        public bool IsDropDownList
        {
            get
            {
                // Reading the property resolves and caches an Undefined control before the
                // comparison.
                if (this.UIControlType == UIControlTypeEnum.DropdownList)
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public enum UIControlTypeEnum: int
        {
            /// <summary>
            /// Zero is the enum's default, so a new instance starts Undefined; the explicit numbers
            /// are what numeric text maps to in UIControlTypeAsString.
            /// </summary>
            Undefined = 0,
            TextboxSingleLine = 1,
            TextboxMultiLine = 2,
            Checkbox = 3,
            DropdownList = 4,
            NumberInputDecimal = 5,
            NumberInputNoDecimal = 6
        }

    }
}
