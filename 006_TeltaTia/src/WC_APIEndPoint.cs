/*
 * Describes one API endpoint as a plain bag of settings: a route, descriptive text, the controller
 * and method it maps to, the return and input types, and four flags for which HTTP verbs it
 * accepts. Each property just reads or writes its own private field, with no change notification
 * and no checks. Related values such as IsVoid and ReturnType, or HasInputParameter and
 * InputParameterType, are only as consistent as the caller makes them. The one derived value,
 * Method, folds the four verb flags into a single verb name.
 */
namespace TeltaTia
{
    public class WC_APIEndPoint
    {
        public string Route
        {
            get
            {
                return mstr_Route;
            }
            set
            {
                mstr_Route = value;
            }
        }

        public string Description
        {
            get
            {
                return mstr_Description;
            }
            set
            {
                mstr_Description = value;
            }
        }

        public bool AllowGet
        {
            get
            {
                return mbol_AllowGet;
            }
            set
            {
                mbol_AllowGet = value;
            }
        }

        public bool AllowPost
        {
            get
            {
                return mbol_AllowPost;
            }
            set
            {
                mbol_AllowPost = value;
            }
        }

        public bool AllowPut
        {
            get
            {
                return mbol_AllowPut;
            }
            set
            {
                mbol_AllowPut = value;
            }
        }

        public bool AllowDelete
        {
            get
            {
                return mbol_AllowDelete;
            }
            set
            {
                mbol_AllowDelete = value;
            }
        }

        public string SampleParameters
        {
            get
            {
                return mstr_SampleParameters;
            }
            set
            {
                mstr_SampleParameters = value;
            }
        }

        public string ControllerName
        {
            get
            {
                return mstr_ControllerName;
            }
            set
            {
                mstr_ControllerName = value;
            }
        }

        public string MethodName
        {
            get
            {
                return mstr_MethodName;
            }
            set
            {
                mstr_MethodName = value;
            }
        }

        /// <summary>
        /// Picks one verb by a fixed priority: GET, then POST, then PUT, then DELETE. An endpoint
        /// with both AllowGet and AllowPost true reports "GET", and the other allowed verbs are not
        /// reflected here. With every flag false, as on a new instance, it returns the empty
        /// string. It has no setter, so change the Allow flags instead.
        /// </summary>
        public string Method
        {
            get
            {
                if (this.AllowGet)
                {
                    return "GET";
                }
                else if (this.AllowPost)
                {
                    return "POST";
                }
                else if (this.AllowPut)
                {
                    return "PUT";
                }
                else if (this.AllowDelete)
                {
                    return "DELETE";
                }
                else
                    return "";
            }
        }

        public string ReturnType
        {
            get
            {
                return mstr_ReturnType;
            }
            set
            {
                mstr_ReturnType = value;

            }
        }

        /// <summary>
        /// Kept apart from ReturnType, so setting one never updates the other.
        /// </summary>
        public bool IsVoid
        {
            get
            {
                return mbol_IsVoid;
            }
            set
            {
                mbol_IsVoid = value;
            }
        }

        public string InputParameterType
        {
            get
            {
                return mstr_InputParameterType;
            }
            set
            {
                mstr_InputParameterType = value;
            }
        }

        /// <summary>
        /// Stored separately from InputParameterType; setting this false does not clear the type.
        /// </summary>
        public bool HasInputParameter
        {
            get
            {
                return mbol_HasInputParameter;
            }
            set
            {
                mbol_HasInputParameter = value;
            }
        }

        /// <summary>
        /// All strings start empty and all flags false, so a new endpoint has no route, allows no
        /// verb and reports an empty Method.
        /// </summary>
        private string mstr_Route = "";
        private string mstr_Description = "";
        private bool mbol_AllowGet = false;
        private bool mbol_AllowPost = false;
        private bool mbol_AllowPut = false;
        private bool mbol_AllowDelete = false;
        private string mstr_SampleParameters = "";
        private string mstr_ControllerName = "";
        private string mstr_MethodName = "";
        private string mstr_ReturnType = "";
        private bool mbol_IsVoid = false;
        private string mstr_InputParameterType = "";
        private bool mbol_HasInputParameter = false;
    }
}
