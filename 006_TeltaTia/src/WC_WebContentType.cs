/*
 * Describes a web content type by id, name and description, and carries a list of WC_WebContent
 * items under it. The three scalar setters raise the inherited change notification with a
 * PropertyChangedEventArgs naming the property; the list property does not.
 */
using System.Collections.Generic;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_WebContentType : WC_DataStructureBase
    {
        #region Properties

        [WC_DataStructure(true)]
        public int ContentTypeID
        {
            get
            {
                return this.mint_ContentTypeID;
            }
            set
            {
                this.mint_ContentTypeID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentTypeID"));
            }
        }

        [WC_DataStructure(true)]
        public string ContentType
        {
            get
            {
                return this.mstr_ContentType;
            }
            set
            {
                this.mstr_ContentType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ContentType"));
            }
        }

        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return this.mstr_Descr;
            }
            set
            {
                this.mstr_Descr = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
            }
        }

        /// <summary>
        /// WebContentItems has no WC_DataStructure attribute and its setter raises no notification,
        /// so replacing the list is silent; assigning null makes the property null.
        /// </summary>
        public List<WC_WebContent> WebContentItems
        {
            get
            {
                return this.mslt_WebContentItems;
            }
            set
            {
                this.mslt_WebContentItems = value;
            }
        }

        #endregion

        #region Private Properties
        private int mint_ContentTypeID = 0;
        private string mstr_ContentType = "";
        private string mstr_Descr = "";
        /// <summary>
        /// Starts as an empty list rather than null, so a fresh instance can be looped over or
        /// added to at once; each instance gets its own list, so two types share items only if a
        /// caller assigns the same list to both.
        /// </summary>
        private List<WC_WebContent> mslt_WebContentItems = new List<WC_WebContent>();

        #endregion

        #region Constructor(s)

        public WC_WebContentType()
        {
            
        }

        #endregion

    }
}
