/*
 * Wraps a string-keyed dictionary of request parameters that can be built empty, from one name and
 * value, or around a dictionary the caller already has.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_HttpRequest
    {
        public Dictionary<string, object> Parameters
        {
            get
            {
                return this.mobj_Parameters;
            }
            set
            {
                this.mobj_Parameters = value;
            }
        }

        private Dictionary<string, object> mobj_Parameters = new Dictionary<string, object>();

        #region Constructor(s)

        public WC_HttpRequest()
        {

        }

        public WC_HttpRequest(string ParameterName, object ParameterValue)
        {
            // Dictionary.Add throws on a null name; the dictionary here starts empty, so a
            // duplicate name cannot occur in this call.
            this.Parameters.Add(ParameterName, ParameterValue);
        }

        public WC_HttpRequest(Dictionary<string,object> Parameters)
        {
            // Stores the caller's dictionary itself, not a copy, so later changes through either
            // reference show in both; passing null leaves Parameters null.
            this.Parameters = Parameters;
        }

        #endregion
        
    }
}
