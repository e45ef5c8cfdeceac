using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// Request carrying search parameters plus the page wanted.
    /// </summary>
    public class WC_SearchCriteria : WC_HttpRequest
    {
        /// <summary>
        /// Zero means no page was given, unlike WC_Search, which starts at 1.
        /// </summary>
        private int mint_Page = 0;
        /// <summary>
        /// Current Page Number Requested by Client
        /// </summary>
        public int Page {
            get
            {
                return mint_Page;
            }
            set
            {
                mint_Page = value;
            }
        }

        /// <summary>
        /// Zero means no page size was given.
        /// </summary>
        private int mint_PageSize = 0;
        public int PageSize
        {
            get
            {
                return mint_PageSize;
            }
            set
            {
                mint_PageSize = value;
            }
        }


        
        /// <summary>
        /// Empty (Return All: Not Recommended unless under 1000 records)
        /// </summary>
        public WC_SearchCriteria() : base()
        { 
            
        }

        /// <summary>
        /// Single Parameter Constructor
        /// </summary>
        /// <param name="ParameterName"></param>
        /// <param name="ParameterValue"></param>
        public WC_SearchCriteria(string ParameterName, object ParameterValue) : base()
        {
            // Adds to the collection created by the base constructor; a repeated name would throw
            // as for any dictionary Add.
            this.Parameters.Add(ParameterName, ParameterValue);
        }

        /// <summary>
        /// Multi-parameter constructor (Dictionary)
        /// </summary>
        /// <param name="Parameters"></param>
        public WC_SearchCriteria(Dictionary<string, object> Parameters) : base()
        {
            // Uses the caller's dictionary itself, so later changes by the caller show up in this
            // request.
            this.Parameters = Parameters;
        }
    }
}
