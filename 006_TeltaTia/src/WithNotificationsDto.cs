/*
 * Pairs any entity with notification email addresses. The parameterless constructor leaves both
 * properties null, and the other constructor stores the given references as passed.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    public class WithNotificationsDto<T>
    {
        public T Entity { get; set; }
        public IEnumerable<string> NotificationEmailAddresses { get; set; }

        public WithNotificationsDto()
        {

        }

        public WithNotificationsDto(T entity, IEnumerable<string> NotificationEmailAddresses)
        {
            this.Entity = entity;
            this.NotificationEmailAddresses = NotificationEmailAddresses;
        }
    }
}
