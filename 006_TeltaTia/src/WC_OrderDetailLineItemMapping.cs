/*
 * Links an OrderDetailsID to a LineItemID under its own ID, as three int properties that all carry
 * WC_DataStructure(true) and start at 0.
 */
namespace TeltaTia
{
    public class WC_OrderDetailLineItemMapping : WC_DataStructureBase
    {
        //ID
        [WC_DataStructure(true)]
        public int ID
        {
            get { return this.mint_ID; }
            set { this.mint_ID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ID")); }
        }
        private int mint_ID = 0;

        //OrderDetailsID
        [WC_DataStructure(true)]
        public int OrderDetailsID
        {
            get { return this.mint_OrderDetailsID; }
            // Each setter stores the value and calls OnPropertyChanged with the property's name,
            // even when the value is unchanged. Nothing here checks that either ID is non-zero.
            set { this.mint_OrderDetailsID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("OrderDetailsID")); }
        }
        private int mint_OrderDetailsID = 0;

        //LineItemID
        [WC_DataStructure(true)]
        public int LineItemID
        {
            get { return this.mint_LineItemID; }
            set { this.mint_LineItemID = value; this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("LineItemID")); }
        }
        private int mint_LineItemID = 0;
    }
}
