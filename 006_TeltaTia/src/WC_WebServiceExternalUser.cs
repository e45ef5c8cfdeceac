/*
 * Holds credentials for one external web-service user: an integer id, a username and a pass key.
 * All three are tagged WC_DataStructure(true). Each setter stores the value and then passes the
 * property name as a string to the inherited OnPropertyChanged.
 */
using System.Security;

namespace TeltaTia
{
  public class WC_WebServiceExternalUser : WC_DataStructureBase
  {

    private int mint_ID = 0;      
    [WC_DataStructure(true)]
    public int ID
    {
      get
      {
        return mint_ID;
      }
      set
      {
        mint_ID = value;         
        OnPropertyChanged("ID");
      }
    }

    private string mstr_Username = "";      
    [WC_DataStructure(true)]
    public string Username
    {
      get
      {
        return mstr_Username;
      }
      set
      {
        mstr_Username = value;         
        OnPropertyChanged("Username");
      }
    }

    private string mstr_PassKey = "";      
    [WC_DataStructure(true)]
    public string PassKey
    {
      get
      {
        return mstr_PassKey;
      }
      set
      {
        mstr_PassKey = value;         
        OnPropertyChanged("PassKey");
      }
    }
  }
}
