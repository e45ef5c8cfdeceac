using System;
using TeltaTia.Notification;
using TeltaTia;
using System.Collections.Generic;
using System.Globalization;

namespace SyvaLio.Notification
{
    public class NotificationClient : WC_WebServiceClient
    {
        #region Queries
        /// <summary>
        /// The numbers are the ids the service expects, sent as VersionCompareTypeId; changing them
        /// changes the meaning of a query.
        /// </summary>
        public enum VersionCompareEnum
        {
            LessThan = 1,
            LessThanOrEqual = 2,
            Equal = 3,
            GreaterThan = 4,
            GreaterThanOrEqual = 5

        };

        public WC_SearchResult<List<WC_Notification>> SearchNotifications(DateTime triggerDate, int versionMajor, int versionMinor, int versionRevision, int versionBuild, VersionCompareEnum versionCompare, int pageNum, int pageSize)
        {
            var compareVersionId = Convert.ToInt32(versionCompare);

            var uri = "Notifications?PageNumber=" + pageNum.ToString(CultureInfo.InvariantCulture) +
                                                    "&PageSize=" + pageSize.ToString(CultureInfo.InvariantCulture) +
                                                    "&TriggerDate=" + triggerDate.ToShortDateString() +
                                                    "&VersionMajor=" + versionMajor.ToString(CultureInfo.InvariantCulture) +
                                                    "&VersionMinor=" + versionMinor.ToString(CultureInfo.InvariantCulture) +
                                                    "&VersionRevision=" + versionRevision.ToString(CultureInfo.InvariantCulture) +
                                                    "&VersionBuild=" + versionBuild.ToString(CultureInfo.InvariantCulture) +
                                                    "&VersionCompareTypeId=" + compareVersionId.ToString(CultureInfo.InvariantCulture);   
                
            var result = Get<WC_SearchResult<List<WC_Notification>>>(uri);

            return result;
        }

        public List<WC_Notification> GetUnreadNotifications(string versionNumber)
        {
            // A null version becomes an empty string so that Replace can run; the service then
            // gets an empty versionNumber.
            if (versionNumber == null) versionNumber = ""; //fix it to be empty string here

            // Only %, & and ? are swapped, and % goes first so the codes added after it are not
            // swapped again; these are custom codes, not standard percent-encoding, so the service
            // must reverse the same mapping.
            string uri = string.Format("Notifications/Unread?versionNumber={0}", versionNumber.Replace("%", "%37").Replace("&", "%38").Replace("?", "%63") ); 

            return Get<List<WC_Notification>>(uri);
        }



        #endregion
    }
}
