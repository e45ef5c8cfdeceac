/*
 * Holds a subscription as a publication and a status, both created with the instance, so
 * publication and status are non-null at first. Their own fields differ: publication.label and
 * status.label start null, while status.code starts at -1. Setters store the value and then call
 * OnPropertyChanged with the property name.
 */
namespace TeltaTia
{
    public class WC_CapWiz_JSONSubscription : WC_DataStructureBase
    {
        #region Class Variables =================================================
        private WC_CapWiz_JSONSubscription_Publication mobj_publication = new WC_CapWiz_JSONSubscription_Publication();

        private WC_CapWiz_JSONSubscription_Status mobj_status = new WC_CapWiz_JSONSubscription_Status();

        #endregion
        #region Constructors =================================================
        public WC_CapWiz_JSONSubscription() 
        { 
        
        }
        #endregion
        #region Public Functions =================================================
        public WC_CapWiz_JSONSubscription_Publication publication { get { return mobj_publication; } set { mobj_publication = value; OnPropertyChanged("publication"); } }
        public WC_CapWiz_JSONSubscription_Status status { get { return mobj_status; } set { mobj_status = value; OnPropertyChanged("status"); } }


        #endregion
    }
}
