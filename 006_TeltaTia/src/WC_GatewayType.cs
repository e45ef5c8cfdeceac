/*
 * Describes one gateway type by ID, name, number and an Inactive flag. Each value sits in a
 * private field whose setter stores it and then passes the property's name to OnPropertyChanged.
 * Every property carries WC_DataStructureAttribute(true).
 */
using System.Runtime.CompilerServices;

namespace TeltaTia
{
    public class WC_GatewayType : WC_DataStructureBase
    {
        #region Fields
        private int mint_GatewayTypeID = 0;
        private string mstr_GatewayTypeName = "";
        private int mint_GatewayTypeNumber = 0;
        /// <summary>
        /// Inactive defaults to false, so a new instance reads as active until a caller sets it.
        /// </summary>
        private bool mbol_Inactive = false;
        #endregion

        #region Constructors
        public WC_GatewayType()
        {

        }
        #endregion

        #region Properties
        [WC_DataStructureAttribute(true)]
        public int GatewayTypeID
        {
            get => mint_GatewayTypeID;
            // No comparison is made before notifying, so every assignment calls OnPropertyChanged,
            // even with an unchanged value. The other three setters behave the same way.
            set
            {
                mint_GatewayTypeID = value;
                OnPropertyChanged(nameof(GatewayTypeID));
            }
        }


        [WC_DataStructureAttribute(true)]
        public string GatewayTypeName
        {
            get => mstr_GatewayTypeName;
            set
            {
                mstr_GatewayTypeName = value;
                OnPropertyChanged(nameof(GatewayTypeName));
            }
        }


        [WC_DataStructureAttribute(true)]
        public int GatewayTypeNumber
        {
            get => mint_GatewayTypeNumber;
            set
            {
                mint_GatewayTypeNumber = value;
                OnPropertyChanged(nameof(GatewayTypeNumber));
            }
        }


        [WC_DataStructureAttribute(true)]
        public bool Inactive
        {
            get => mbol_Inactive;
            set
            {
                mbol_Inactive = value;
                OnPropertyChanged(nameof(Inactive));
            }
        }

        #endregion
    }
}
