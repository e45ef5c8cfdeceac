using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// The ReportParameterSetter object is one of many that get passed to a report for rendering. 
    /// The contents of this class are as simple as it gets, name of the parameter and one value.
    /// Each report parameter results in one member of a collection getting passed to a report for 
    /// processing.
    /// </summary>
    [Serializable()]
    public class WC_ReportParameterSetter : WC_DataStructureBase
    {

        /// <summary>
        /// Empty by default. ParameterName_CrystalNameSyntax calls StartsWith on this field, so it
        /// must not be set to null.
        /// </summary>
        private string mstr_ParameterName = "";
        private string mstr_SubReportName = "";
        private object mobj_ParameterValue = null;
        private List<object> mlst_ParameterPickListValues = new List<object>();



        /// <summary>
        /// Parameter name.
        /// </summary>
        public string ParameterName
        {
            get { return mstr_ParameterName; }
            set
            {
                mstr_ParameterName = value;
                OnPropertyChanged("ParameterName");
                // The derived syntax property has no setter, so it is re-announced here whenever
                // the name changes.
                OnPropertyChanged("ParameterName_CrystalNameSyntax");
            }
        }


        /// <summary>
        /// Used where we need the syntax, {?ParamName}.
        /// </summary>
        public string ParameterName_CrystalNameSyntax
        {
            get
            {
                // Same rule as WC_ReportParameter: "{?" is prefixed only when missing, and no
                // closing brace is added.
                if (!mstr_ParameterName.StartsWith("{?"))
                    return "{?" + mstr_ParameterName;
                else
                    return mstr_ParameterName;
            }
        }



        /// <summary>
        /// SubReport name. If this is a main report parameter , this will be an empty string.
        /// </summary>
        public string SubReportName
        {
            // Empty string marks a main report parameter. Callers that route values to subreports
            // test for that, not for null.
            get { return mstr_SubReportName; }
            set
            {
                mstr_SubReportName = value;
                OnPropertyChanged("SubReportName");
            }
        }



        /// <summary>
        /// The value to be set for the parameter.
        /// </summary>
        public object ParameterValue
        {
            // Held as object so that any parameter type can be passed. Nothing here checks it
            // against the parameter's type.
            get { return mobj_ParameterValue; }
            set
            {
                mobj_ParameterValue = value;
                OnPropertyChanged("ParameterValue");
            }
        }



        /// <summary>
        /// A pick list to allow the user to choose a value.
        /// </summary>
        public List<object> ParameterPickListValues
        {
            get { return mlst_ParameterPickListValues; }
            set
            {
                // Replaces the list instance and announces the change. Adding to the existing list
                // raises no notice.
                mlst_ParameterPickListValues = value;
                OnPropertyChanged("ParameterPickListValues");
            }
        }
    }
}
