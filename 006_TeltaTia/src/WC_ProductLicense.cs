/*
 * Records whether a product is licensed and in what quantity, as bindable properties whose setters
 * pass their own names to OnPropertyChanged; the class is marked Serializable.
 */
using TeltaTia;
using System;

namespace TeltaTia
{
    [Serializable]
    public class WC_ProductLicense : WC_DataStructureBase
    {
        #region private properties

        private WC_ProductName mobj_ProductName = WC_ProductName.None;
        /// <summary>
        /// Quantity is a double and starts at zero, and HasValidLicense starts false, so a new
        /// instance names no product and no valid license.
        /// </summary>
        private double mdbl_Quantity = 0;
        private Boolean mbol_HasValidLicense = false;
        
        #endregion //private properties

        #region public properties

        public WC_ProductName ProductName
        {
            get { return mobj_ProductName; }
            set { mobj_ProductName = value; OnPropertyChanged("ProductName"); }
        }

        public double Quantity
        {
            get { return mdbl_Quantity; }
            set { mdbl_Quantity = value; OnPropertyChanged("Quantity"); }
        }

        public Boolean HasValidLicense
        {
            get { return mbol_HasValidLicense; }
            set { mbol_HasValidLicense = value; OnPropertyChanged("HasValidLicense"); }
        }

        #endregion //public properties

        #region enums

        public enum WC_ProductName
        {
            /// <summary>
            /// Each member has an explicit number, so its value does not depend on declaration
            /// order; None, 0, is also the default for new licenses.
            /// </summary>
            None = 0,
            BelbenixLocalPlus = 1,
            BelbenixMobileApp = 2,
            CopyMe = 3,
            SyvaTixCore = 4,
            SyvaTixEnterprise = 5,
            BelbenixLocalRadiusSearch = 6,
            iPadApp = 7,
            GatewayAPI = 8,
            WebserviceAPI = 9,
            MultiDBSignon = 10,
            JobScheduler = 11
        }

        #endregion //enums
    }
}
