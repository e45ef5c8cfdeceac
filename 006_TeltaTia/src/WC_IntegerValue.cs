using System;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Basic single valued data type
    /// </summary>
    public class WC_IntegerValue : WC_DataStructureBase
    {
        /// <summary>Value</summary> 
        private int mobj_Value = 0;

        #region Member variables

        
        #endregion

        /// <summary>
        /// Value
        /// </summary>
        public int  Value
        {
            get { return mobj_Value; }
            set
            {
                // Raises a notification even when the new value equals the old one.
                mobj_Value = value; 
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Value"));
            }
        }
        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_IntegerValue(){}
        /// <summary>
        /// Constructor using paramaters to populate class properties
        /// </summary>
        /// <param name="Value"></param>
        public WC_IntegerValue(int Value)
        {
            // Goes through the property, so a notification is raised during construction, before
            // anyone can have subscribed.
            this.Value = Value;
        }
        /// <summary>
        /// Return string representation of the value
        /// </summary>
        /// <returns></returns>
        public override String ToString()
        {
            // Formats with the current culture, so the sign and digit characters can differ
            // between machines.
            return Value.ToString();
        }
    }
}
