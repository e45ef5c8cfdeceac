using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Basic single valued data type
    /// </summary>

    public class WC_Value : WC_DataStructureBase
    {
        #region Member variables

        /// <summary>
        /// Internal value
        /// </summary>
        private object mobj_Value = null;

        #endregion

        /// <summary>
        /// Value
        /// </summary>
        public object Value
        {
            // Typed as object, so value types are boxed. Starts as null.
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
        public WC_Value()
        {
        }
        /// <summary>
        /// Constructor using paramaters to populate class properties
        /// </summary>
        /// <param name="Value"></param>
        public WC_Value(object Value)
        {
            // Goes through the property, so a notification is raised during construction, before
            // anyone can have subscribed.
            this.Value = Value;
        }

    }
}
