/*
 * Carries the result of a login: whether it succeeded, a message, the user, a token for later
 * calls, a customer id, two web root strings and two WC_Profile objects. Each setter stores its
 * value and then calls the inherited OnPropertyChanged with the property name as a string. None of
 * the properties carries WC_DataStructure, so none is flagged for persistence.
 */
namespace TeltaTia
{
  public class WC_UserAuthenticated : WC_DataStructureBase
  {
    #region "Properties"
    /// <summary>
    /// Defaults to false, so an instance that no caller has filled in reports not authenticated.
    /// </summary>
    private bool mbol_Authenticated = false;      
    public bool Authenticated
    {
      get
      {
        return mbol_Authenticated;
      }
      set
      {
        mbol_Authenticated = value;         
        OnPropertyChanged("Authenticated");
      }
    }

    private string mstr_Message = "";      
    public string Message
    {
      get
      {
        return mstr_Message;
      }
      set
      {
        mstr_Message = value;         
        OnPropertyChanged("Message");
      }
    }

    /// <summary>
    /// Starts as a new WC_User rather than null, so callers can read User.UserNum (0) even when
    /// authentication failed. Assigning null replaces it with null.
    /// </summary>
    private WC_User mobj_User = new WC_User();      
    public WC_User User
    {
      get
      {
        return mobj_User;
      }
      set
      {
        mobj_User = value;         
        OnPropertyChanged("User");
      }
    }

    //encrypted value (token) that is sent back to client to be used for authentication in subsequent calls to the webservice
    private string mstr_Token = "";      
    public string Token
    {
      get
      {
        return mstr_Token;
      }
      set
      {
        mstr_Token = value;         
        OnPropertyChanged("Token");
      }
    }
    
    private int mint_CustomerID = 0;      
    public int CustomerID
    {
      get
      {
        return mint_CustomerID;
      }
      set
      {
        mint_CustomerID = value;         
        OnPropertyChanged("CustomerID");
      }
    }
    
    /// <summary>
    /// WebRoot and WebRootSSL are separate strings. Nothing derives one from the other, so both
    /// must be set.
    /// </summary>
    private string mstr_WebRoot = "";      
    public string WebRoot
    {
      get
      {
        return mstr_WebRoot;
      }
      set
      {
        mstr_WebRoot = value;         
        OnPropertyChanged("WebRoot");
      }
    }

    private string mstr_WebRootSSL = "";
    public string WebRootSSL
    {
      get
      {
        return mstr_WebRootSSL;
      }
      set
      {
        mstr_WebRootSSL = value;
        OnPropertyChanged("WebRootSSL");
      }
    }

    /// <summary>
    /// Both profiles start as new instances, so reads return null only if a caller assigns null.
    /// </summary>
    private WC_Profile mint_WelraNoProfile = new WC_Profile();      
    public WC_Profile WelraNoProfile
    {
      get
      {
        return mint_WelraNoProfile;
      }
      set
      {
        mint_WelraNoProfile = value;         
        OnPropertyChanged("WelraNoProfile");
      }
    }

    private WC_Profile mint_WelraNoParentOrgProfile = new WC_Profile();      
    public WC_Profile WelraNoParentOrgProfile
    {
      get
      {
        return mint_WelraNoParentOrgProfile;
      }
      set
      {
        mint_WelraNoParentOrgProfile = value;         
        OnPropertyChanged("WelraNoParentOrgProfile");
      }
    }

    #endregion
  }
}
