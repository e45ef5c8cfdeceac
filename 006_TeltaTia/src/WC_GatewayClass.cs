/*
 * Describes one class by name and namespace, with a display name and description for presentation.
 * DisplayName and Description fill themselves in lazily. When the stored text is empty or
 * whitespace, the getter derives a value from Name (and, for Description, Namespace), writes it
 * into the backing field and returns it, without raising a change notification.
 */
using System;
using System.Linq;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_GatewayClass : WC_DataStructureBase
    {
        private String mstr_Name = "";
        private String mstr_DisplayName = "";
        private String mstr_Namespace = "";
        private String mstr_Description = "";

        // *  *  *  * 
        //  PROPERTIES
        // *  *  *  * 

        public String Name {
            get { return mstr_Name; }
            set
            {
                mstr_Name = value;
                OnPropertyChanged("Name");
            }
        }

        public String DisplayName {
            get {
                if (String.IsNullOrEmpty(mstr_DisplayName.Trim()))
                {
                    // Removes every "get_" in Name, so "get_Events" becomes "Events". Name and the
                    // stored display name must not be null, since Replace and Trim are called on
                    // them.
                    mstr_DisplayName = Name.Replace("get_", "");
                }
                return mstr_DisplayName;
            }
            set
            {
                mstr_DisplayName = value;
                OnPropertyChanged("DisplayName");
            }
        }

        public String Namespace
        {
            get { return mstr_Namespace; }
            set
            {
                mstr_Namespace = value;
                OnPropertyChanged("Namespace");
            }
        }

        public String Description
        {
            get {
                if (String.IsNullOrEmpty(mstr_Description.Trim()))
                {
                    if (Namespace == "WelviNo")
                    {
                        // Trace: Name "WC_Event" gives data "event", which does not start with
                        // "a", so the text is "Represents  a event object". Name "WC_Account"
                        // gives "Represents  an  account object".
                        String data = Name.ToLower().Replace("wc_", "");
                        String extra = " a";
                        if (data.ToLower().Trim().StartsWith("a"))
                        {
                            extra = " an ";
                        }
                        mstr_Description = "Represents " + extra + " " + data + " object";
                    }
                    else if (Name.ToLower().Trim().Contains("manager"))
                    {
                        // Reached only outside that namespace, when the lower-cased Name contains
                        // "manager": "WC_EventManager" gives "Handles interactions with the event
                        // module." Otherwise the description stays empty and is recomputed on the
                        // next read.
                        mstr_Description = "Handles interactions with the " + Name.ToLower().Replace("wc_", "").Replace("manager", "") + " module.";
                    }
                }
                return mstr_Description;
            }
            set
            {
                mstr_Description = value;
                OnPropertyChanged("Description");
            }
        }

    }
}
