using System;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Basic single valued data type
    /// </summary>
    public class WC_StringValue : WC_DataStructureBase
    {
        /// <summary>Value</summary>
        private String mobj_Value = "";

        #region Member variables


        #endregion

        /// <summary>
        /// Value
        /// </summary>
        public String Value
        {
            // Starts as an empty string, but a caller can set it to null.
            get { return mobj_Value; }
            set
            {
                mobj_Value = value;
                OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Value"));
            }
        }
        /// <summary>
        /// Default constructor
        /// </summary>
        public WC_StringValue()
        {
        }
        /// <summary>
        /// Constructor using paramaters to populate class properties
        /// </summary>
        /// <param name="Value"></param>
        public WC_StringValue(String Value)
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
            // Calls ToString on the string itself. Once Value has been set to null, this call
            // throws a NullReferenceException.
            return Value.ToString();
        }
    }
}
