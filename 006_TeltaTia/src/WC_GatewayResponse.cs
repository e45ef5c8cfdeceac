/*
 * Plain result holder with an error flag, a message and a response string. Its setters only store
 * values and never call OnPropertyChanged.
 */
using System;

namespace TeltaTia
{
    public class WC_GatewayResponse : WC_DataStructureBase
    {

        private Boolean mbol_HasError = false;
        private String mstr_Message = "";
        private String mstr_Response = "";

        // *  *  *  * 
        //  PROPERTIES 
        // *  *  *  * 
        public Boolean HasError {
            get { return mbol_HasError; }
            set { mbol_HasError = value; }
        }

        public String Message {
            get { return mstr_Message; }
            set { mstr_Message = value; }
        }

        public String Response {
            get { return mstr_Response; }
            set { mstr_Response = value; }
        }

    }
}
