/*
 * Posts a listing id to its own UpdateGeoCoordinates route, e.g. id 42 to
 * /Listing/42/UpdateGeoCoordinates.
 */
namespace SyvaLio
{
    public class ListingClient : WC_WebServiceClient
    {
        public void UpdateGeoCoordinatesForListingId(int id)
        {
            Post<int>("/Listing/" + id + "/UpdateGeoCoordinates", id);
        }
    }
}
