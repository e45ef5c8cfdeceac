/*
 * Describes one method parameter: its name, display name, description, runtime Type, a default
 * value and an optional flag. WC_GatewayMethod reads Name and TypeAsString to build
 * ParametersAsString, and uses Name and Type when building SampleURL.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_GatewayMethodParam : WC_DataStructureBase
    {

        private String mstr_Name = "";
        private String mstr_DisplayName = "";
        private String mstr_Description = "";
        private Type mstr_Type = null;
        /// <summary>
        /// Stored as given; nothing in this class reads it.
        /// </summary>
        private Object mobj_DefaultValue = null;
        private Boolean mbol_IsOptional = false;

        // *  *  *  * 
        //  PROPERTIES 
        // *  *  *  * 
        public String Name {
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
                OnPropertyChanged("Name");
            }
        }

        public String DisplayName {
            get
            {
                if (String.IsNullOrEmpty(mstr_DisplayName.Trim()))
                {
                    // An empty or whitespace display name falls back to Name, which is then cached
                    // in the field without a change notification.
                    mstr_DisplayName = Name;
                }
                return mstr_DisplayName;
            }
            set
            {
                mstr_DisplayName = value;
                OnPropertyChanged("DisplayName");
            }
        }

        public String Description
        {
            get { return mstr_Description; }
            set
            {
                mstr_Description = value;
                OnPropertyChanged("Description");
            }
        }

        public Type Type
        {
            get { return mstr_Type; }
            set { 
                mstr_Type = value;
                OnPropertyChanged("Type");
            }
        }

        public Object DefaultValue {
            get { return mobj_DefaultValue; }
            set
            {
                mobj_DefaultValue = value;
                OnPropertyChanged("DefaultValue");
            }
        }

        public String TypeAsString {
            get {
                // Same shortening as WC_GatewayMethod.ReturnTypeAsString: typeof(String) gives
                // "String" and List<Int32> gives "List Of [Int32]". Type must be non-null.
                return Type.ToString().Replace("System.Collections.Generic.List`1", "List Of ").Replace("Collections.ObjectModel.ObservableCollection`1", "Collection Of ").Replace("System.", "");
            }
        }

        public Boolean IsOptional {
            get { return mbol_IsOptional; }
            set
            {
                mbol_IsOptional = value;
                OnPropertyChanged("IsOptional");
            }
        }

    }
}
