/*
 * Holds one property's name, type and value. WC_DataStructureBase uses it for the original-value
 * snapshot and, with the value left null, for property listings.
 */
using System;

namespace TeltaTia
{
    [Serializable]
    public class WC_DataStructureProperty
    {
        public WC_DataStructureProperty()
        {
        }

        #region Private Properties

        private String mstr_PropertyName = "";
        private Type mstr_PropertyType;
        private Object mobj_PropertyValue = null;

        #endregion

        #region Public Properties

        public String PropertyName
        {
            get
            {
                return mstr_PropertyName;
            }
            set
            {
                mstr_PropertyName = value;
            }
        }

        /// <summary>
        /// XmlSerializer cannot write System.Type, so the type is ignored there and an entry read
        /// back from XML has a null PropertyType.
        /// </summary>
        [System.Xml.Serialization.XmlIgnore]
        public Type PropertyType
        {
            get
            {
                return mstr_PropertyType;
            }
            set
            {
                mstr_PropertyType = value;
            }
        }

        public Object PropertyValue
        {
            get
            {
                return mobj_PropertyValue;
            }
            set
            {
                mobj_PropertyValue = value;
            }
        }
        #endregion

    }
}
