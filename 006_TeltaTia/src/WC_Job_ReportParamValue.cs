/*
 * Ties one report parameter value to a job through JobID; WC_Job keeps these in its
 * ReportParamValues list and checks each one's ParameterType. ID and JobID carry the
 * WC_DataStructure(true) attribute, but the nested value does not, and it starts as a new instance
 * rather than null.
 */
using TeltaTia;
using System;

namespace TeltaTia
{
    public class WC_Job_ReportParamValue : WC_DataStructureBase
    {
        #region private properties

        private Int32 mint_ID = 0;
        private Int32 mint_JobID = 0;
        private WC_ReportParameterValue mobj_ReportParameterValue = new WC_ReportParameterValue();

        #endregion //private properties

        #region public properties

        [WC_DataStructure(true)]
        public Int32 ID
        {
            get { return mint_ID; }
            set { mint_ID = value; OnPropertyChanged("ID"); }
        }

        [WC_DataStructure(true)]
        public Int32 JobID
        {
            get { return mint_JobID; }
            set { mint_JobID = value; OnPropertyChanged("JobID"); }
        }

        public WC_ReportParameterValue ReportParameterValue
        {
            get { return mobj_ReportParameterValue; }
            set { mobj_ReportParameterValue = value; OnPropertyChanged("ReportParameterValue"); }
        }

        #endregion //public properties
    }
}
