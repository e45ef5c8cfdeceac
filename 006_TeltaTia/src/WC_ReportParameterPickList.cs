/*
 * Serializable pair of a parameter name and a list of string choices. It does not derive from
 * WC_DataStructureBase, and its setters raise no change notifications.
 */
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    [Serializable()]
    public class WC_ReportParameterPickList
    {
        
        private string mstr_ParameterName = "";
        private List<string> mobj_ParameterPickListValues = new List<string>();



        public string ParameterName
        {
            get { return mstr_ParameterName; }
            set { mstr_ParameterName = value; }
        }



        public List<string> ParameterPickListValues
        {
            get { return mobj_ParameterPickListValues; }
            set { mobj_ParameterPickListValues = value; }
        }
    }
}
