/*
 * Holds one per-event setting for a standard registration field, identified by EventID and
 * FieldName, with Visible and Required flags. All four properties only store their values; none
 * calls OnPropertyChanged. A new instance starts visible and not required until those flags are
 * assigned.
 */
using System;

namespace TeltaTia
{
    public class WC_EventStandardRegField : WC_DataStructureBase
    {
        private Int32 mint_EventID = 0;
        private String mstr_FieldName = "";
        private Boolean mbol_Visible = true;
        private Boolean mbol_Required = false;


        //  * * * 
        //  Object Properties 
        //  * * * 

        [WC_DataStructure(true)]
        public Int32 EventID
        {
            get { return mint_EventID;}
            set { mint_EventID = value; }
        }

        [WC_DataStructure(true)]
        public String FieldName
        {
            get { return mstr_FieldName; }
            set { mstr_FieldName = value; }
        }

        [WC_DataStructure(true)]
        public Boolean Visible
        {
            get { return mbol_Visible; }
            set { mbol_Visible = value; }
        }

        [WC_DataStructure(true)]
        public Boolean Required
        {
            get { return mbol_Required; }
            set { mbol_Required = value; }
        }



    }
}
