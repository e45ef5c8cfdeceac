/*
 * A lightweight menu node with text, image, URL, target and a list of child nodes of the same
 * type, so nodes form a tree. Its setters only store the value and raise no change notification,
 * unlike the other data classes.
 */
using System.Collections.Generic;

namespace TeltaTia
{
    public class WC_WebMenu_Optimized : WC_DataStructureBase
    {
        #region Propeties

        [WC_DataStructure(true)]
        public string Text
        {
            get
            {
                return this.mstr_Text;
            }
            set
            {
                this.mstr_Text = value;
            }
        }

        [WC_DataStructure(true)]
        public string Image
        {
            get
            {
                return this.mstr_Image;
            }
            set
            {
                this.mstr_Image = value;
            }
        }

        [WC_DataStructure(true)]
        public string URL
        {
            get
            {
                return this.mstr_URL;
            }
            set
            {
                this.mstr_URL = value;
            }
        }

        [WC_DataStructure(true)]
        public string Target
        {
            get
            {
                return this.mstr_Target;
            }
            set
            {
                this.mstr_Target = value;
            }
        }

        /// <summary>
        /// A node's SubMenu can hold further nodes, so a three-level menu is a root whose SubMenu
        /// items have their own SubMenu lists; a leaf has an empty list, not null.
        /// </summary>
        [WC_DataStructure(true)]
        public List<WC_WebMenu_Optimized> SubMenu
        {
            get
            {
                return this.mobj_SubMenu;
            }
            set
            {
                this.mobj_SubMenu = value;
            }
        }
        #endregion

        #region Private Properties
        /// <summary>
        /// The defaults make a usable placeholder link: text "link", URL "#", which in HTML points
        /// to the current page, and target "_self", which opens in the same browsing context.
        /// </summary>
        private string mstr_Text = "link";
        private string mstr_Image = "";
        private string mstr_URL = "#";
        private string mstr_Target = "_self";
        /// <summary>
        /// Each node creates its own empty list, so nodes do not share children; assigning null
        /// through SubMenu would make a recursive walk throw when it reaches that node.
        /// </summary>
        private List<WC_WebMenu_Optimized> mobj_SubMenu = new List<WC_WebMenu_Optimized>();
        #endregion // Private Properies

        #region Constructor(s)

        public WC_WebMenu_Optimized()
        {

        }

        #endregion
    }
}
