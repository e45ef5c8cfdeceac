/*
 * Describes one callable method for presentation: its name, owning class, static flag, return
 * type, ordered parameter list and whether it outputs only XML. Several getters build text from
 * those values on demand. ReturnTypeAsString and ParametersAsString shorten type names, and
 * Description combines them when no description was stored. SampleURL assembles a relative query
 * string from the class, method and parameters. ReturnType and every parameter's Type must be set
 * before these text properties are read.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_GatewayMethod : WC_DataStructureBase
    {

        private String mstr_Name = "";
        private String mstr_DisplayName = "";
        private String mstr_Description = "";
        /// <summary>
        /// Starts as an empty class object, so SampleURL can read its Namespace and Name before one
        /// is assigned.
        /// </summary>
        private WC_GatewayClass mobj_GatewayClass = new WC_GatewayClass();
        private Boolean mbol_IsStatic = false;
        private Type mobj_ReturnType = null;
        private List<WC_GatewayMethodParam> mlst_Parameters = new List<WC_GatewayMethodParam>();
        private Boolean mbol_OutputsOnlyXML = false;

        // *  *  *  * 
        //  PROPERTIES
        // *  *  *  * 
        public String Name
        {
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
                OnPropertyChanged("Name");
            }
        }

        public String DisplayName
        {
            get
            {
                if (String.IsNullOrEmpty(mstr_DisplayName.Trim()))
                {
                    // Same fallback as the class display name: "get_Items" becomes "Items", and
                    // the result is cached without notification.
                    mstr_DisplayName = Name.Replace("get_", "");
                }
                return mstr_DisplayName;
            }
            set
            {
                mstr_DisplayName = value;
                OnPropertyChanged("DisplayName");
            }
        }

        public String Description {
            get
            {
                if (String.IsNullOrEmpty(mstr_Description.Trim()))
                {
                    // Built only when no description was stored. Example: one Int32 parameter
                    // named id and a return type of List<Int32> give "Accepts (id[Int32])  Returns
                    // List Of [Int32]". With no parameters and a void return, the result stays
                    // empty and is rebuilt on every read.
                    if (Parameters.Count > 0)
                    {
                        mstr_Description = "Accepts " + ParametersAsString;
                    }
                    // typeof(void) prints as "System.Void", which shortens to "Void", so void
                    // methods get no Returns part.
                    if (ReturnTypeAsString != "Void")
                    {
                        mstr_Description = mstr_Description + "  Returns " + ReturnTypeAsString;
                    }
                }
                return mstr_Description;
            }
            set
            {
                mstr_Description = value;
                OnPropertyChanged("Description");
            }
        }

        public WC_GatewayClass GatewayClass {
            get { return mobj_GatewayClass; }
            set
            {
                mobj_GatewayClass = value;
                OnPropertyChanged("GatewayClass");
            }
        }

        public Boolean IsStatic {
            get { return mbol_IsStatic; }
            set
            {
                mbol_IsStatic = value;
                OnPropertyChanged("IsStatic");
            }
        }

        public Type ReturnType {
            get { return mobj_ReturnType; }
            set
            {
                mobj_ReturnType = value;
                OnPropertyChanged("ReturnType");
            }
        }

        public String ReturnTypeAsString
        {
            get
            {
                // Replacement order matters. The ObservableCollection pattern lacks the leading
                // "System.", which the last Replace strips afterwards, so
                // ObservableCollection<String> becomes "Collection Of [String]". Running the
                // "System." removal first would stop the List pattern from matching.
                String response = ReturnType.ToString()
                    .Replace("System.Collections.Generic.List`1", "List Of ")
                    .Replace("Collections.ObjectModel.ObservableCollection`1", "Collection Of ")
                    .Replace("System.", "");
                return response;
            }
        }

        public List<WC_GatewayMethodParam> Parameters {
            // Replacing the list reports Parameters, but adding to or removing from the existing
            // list raises nothing.
            get { return mlst_Parameters; }
            set
            {
                mlst_Parameters = value;
                OnPropertyChanged("Parameters");
            }
        }

        public String ParametersAsString
        {
            get {
                String params1 = "";
                foreach (WC_GatewayMethodParam p in Parameters)
                {
                    // A comma goes before every entry but the first. The whole text is wrapped in
                    // parentheses only if some entry was written, so an empty list gives "" and
                    // two parameters give "(id[Int32], name[String])".
                    if (!String.IsNullOrEmpty(params1.Trim()))
                    {
                        params1 = params1 + ", ";
                    }
                    params1 = params1 + p.Name + "[" + p.TypeAsString + "]";
                }
                if (!String.IsNullOrEmpty(params1.Trim()))
                {
                    params1 = "(" + params1 + ")";
                }
                return params1;
            }
        }

        public String SampleURL {
            get {
                // The output type is json unless OutputsOnlyXML is set.
                String outputType = "json";
                if (OutputsOnlyXML)
                {
                    outputType = "xml";
                }
                String url = "/external/wcpages/v12/gateway/gateway.aspx?OutputType=" + outputType + "&Namespace=" + GatewayClass.Namespace + "&TypeName=" + GatewayClass.Name + "&MethodName=" + Name;
                foreach (WC_GatewayMethodParam p in Parameters)
                {
                    // Each parameter is appended in list order as name=value. The value comes from
                    // GetObjectDefaultValue on the parameter's Type, not from its DefaultValue
                    // property.
                    url = url + "&" + p.Name + "=" + WC_DataStructureBase.GetObjectDefaultValue(p.Type).ToString();
                }
                return url;
            }
        }

        public Boolean OutputsOnlyXML {
            get { return mbol_OutputsOnlyXML; }
            set { 
                mbol_OutputsOnlyXML = value;
                OnPropertyChanged("OutputsOnlyXML");
            }
        }

    }
}
