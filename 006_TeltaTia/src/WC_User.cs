/*
 * Holds one user account as a data object: identity (number, login name, full name, email), a
 * password string, level and role codes, department ids, employment dates, an hourly rate and
 * several flags. Most properties carry WC_DataStructure(true) and raise a change notification
 * through the inherited OnPropertyChanged after storing the value. Token and the two DMS id lists
 * carry no attribute, so PropertyRequiresDatabasePersistence is not set for them. The class is
 * marked Serializable, and WC_UserAuthenticated holds an instance of it.
 */
using System;
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia
{
  //ALL DTO OBJECTS MUST BE TAGGED WITH THIS ATTRIBUTE
  [Serializable]
  public class WC_User : WC_DataStructureBase
  {
    #region "Properties"

    /// <summary>
    /// Defaults to 0, so a newly built user has UserNum 0 until one is assigned.
    /// </summary>
    private int mint_UserNum = 0;      
    [WC_DataStructure(true)]
    public int UserNum
    {
      get
      {
        return mint_UserNum;
      }
      set
      {
        mint_UserNum = value;
        OnPropertyChanged(new PropertyChangedEventArgs("UserNum"));
      }
    }

    private int mint_ProfileId = 0;      
    [WC_DataStructure(true)]
    public int ProfileId
    {
      get
      {
        return mint_ProfileId;
      }
      set
      {
        mint_ProfileId = value;
        OnPropertyChanged(new PropertyChangedEventArgs("ProfileId"));
      }
    }

    private string mstr_UserName = "";      
    [WC_DataStructure(true)]
    public string UserName
    {
      get
      {
        return mstr_UserName;
      }
      set
      {
        mstr_UserName = value;
        OnPropertyChanged(new PropertyChangedEventArgs("UserName"));
      }
    }

    private string mstr_FullName = "";      
    [WC_DataStructure(true)]
    public string FullName
    {
      get
      {
        return mstr_FullName;
      }
      set
      {
        mstr_FullName = value;
        OnPropertyChanged(new PropertyChangedEventArgs("FullName"));
      }
    }

    private string mstr_Pass = "";      
    [WC_DataStructure(true)]
    public string Pass
    {
      get
      {
        return mstr_Pass;
      }
      set
      {
        mstr_Pass = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Pass"));
      }
    }

    private string mstr_LevelCode = "";      
    [WC_DataStructure(true)]
    public string LevelCode
    {
      get
      {
        return mstr_LevelCode;
      }
      set
      {
        mstr_LevelCode = value;
        OnPropertyChanged(new PropertyChangedEventArgs("LevelCode"));
      }
    }

    private DateTime mdte_DateCreated = DateTime.Today;      
    [WC_DataStructure(true)]
    public DateTime DateCreated
    {
      get
      {
        return mdte_DateCreated;
      }
      set
      {
        mdte_DateCreated = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
      }
    }

    private DateTime mdte_DateChanged = DateTime.Today;      
    [WC_DataStructure(true)]
    public DateTime DateChanged
    {
      get
      {
        return mdte_DateChanged;
      }
      set
      {
        mdte_DateChanged = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
      }
    }

    private string mstr_Email = "";      
    [WC_DataStructure(true)]
    public string Email
    {
      get
      {
        return mstr_Email;
      }
      set
      {
        mstr_Email = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Email"));
      }
    }

    /// <summary>
    /// Role is a free-text string, while UserRoleID is a separate integer. Nothing here keeps the
    /// two in step, so a caller that sets one must set the other.
    /// </summary>
    private string mstr_Role = "";      
    [WC_DataStructure(true)]
    public string Role
    {
      get
      {
        return mstr_Role;
      }
      set
      {
        mstr_Role = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Role"));
      }
    }

    private int mint_UserRoleID = 0;      
    [WC_DataStructure(true)]
    public int UserRoleID
    {
      get
      {
        return mint_UserRoleID;
      }
      set
      {
        mint_UserRoleID = value;
        OnPropertyChanged(new PropertyChangedEventArgs("UserRoleID"));
      }
    }

    private bool mbol_Inactive = false;      
    [WC_DataStructure(true)]
    public bool Inactive
    {
      get
      {
        return mbol_Inactive;
      }
      set
      {
        mbol_Inactive = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Inactive"));
      }
    }

    //hourly rate for pelnovel user
    private double mdbl_Rate=0;      
    /// <summary>
    /// A double with no rounding or range check. It defaults to 0.
    /// </summary>
    [WC_DataStructure(true)]
    public double Rate
    {
      get
      {
        return mdbl_Rate;
      }
      set
      {
        mdbl_Rate = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Rate"));
      }
    }

    private bool mbol_PELNOVELContact=false;      
    [WC_DataStructure(true)]
    public bool PELNOVELContact
    {
      get
      {
        return mbol_PELNOVELContact;
      }
      set
      {
        mbol_PELNOVELContact = value;
        OnPropertyChanged(new PropertyChangedEventArgs("PELNOVELContact"));
      }
    }

    /// <summary>
    /// Defaults to midnight of the day the object is built.
    /// </summary>
    private DateTime mdte_DateStarted=DateTime.Today;      
    [WC_DataStructure(true)]
    public DateTime DateStarted
    {
      get
      {
        return mdte_DateStarted;
      }
      set
      {
        mdte_DateStarted = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DateStarted"));
      }
    }

    /// <summary>
    /// Also defaults to today, so a new user reports today's date here even while Inactive is
    /// false. Check Inactive before relying on this value.
    /// </summary>
    private DateTime mdte_DateInactive=DateTime.Today;      
    [WC_DataStructure(true)]
    public DateTime DateInactive
    {
      get
      {
        return mdte_DateInactive;
      }
      set
      {
        mdte_DateInactive = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DateInactive"));
      }
    }

    private string mstr_ContactType="";      
    [WC_DataStructure(true)]
    public string ContactType
    {
      get
      {
        return mstr_ContactType;
      }
      set
      {
        mstr_ContactType = value;
        OnPropertyChanged(new PropertyChangedEventArgs("ContactType"));
      }
    }

    /// <summary>
    /// DepartmentID and SubDepartmentID are independent integers. Nothing here checks that the
    /// sub-department belongs to the department.
    /// </summary>
    private int mint_DepartmentID=0;      
    [WC_DataStructure(true)]
    public int DepartmentID
    {
      get
      {
        return mint_DepartmentID;
      }
      set
      {
        mint_DepartmentID = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DepartmentID"));
      }
    }

    private int mint_SubDepartmentID=0;      
    [WC_DataStructure(true)]
    public int SubDepartmentID
    {
      get
      {
        return mint_SubDepartmentID;
      }
      set
      {
        mint_SubDepartmentID = value;
        OnPropertyChanged(new PropertyChangedEventArgs("SubDepartmentID"));
      }
    }

    /// <summary>
    /// A fixed comma-separated id list. With no setter, every instance returns this initial value.
    /// The property has no WC_DataStructure attribute.
    /// </summary>
    private string mstr_DMSDepartmentIDs = "7";
    public string DMSDepartmentIDs
    {
      get {
        return mstr_DMSDepartmentIDs;
      }
    }


    /// <summary>
    /// Follows the same pattern as DMSDepartmentIDs but holds three ids. A consumer must split on
    /// commas to use them one by one.
    /// </summary>
    private string mstr_DMSSubDepartmentIDs = "2,3,7";
    public string DMSSubDepartmentIDs
    {
      get
      {
        return mstr_DMSSubDepartmentIDs;
      }
    }

    //token used for authentication
    private string mstr_Token="";      
    /// <summary>
    /// Unlike the surrounding properties, it has no WC_DataStructure attribute, so it is not
    /// flagged for persistence. Its setter still raises a change notification.
    /// </summary>
    public string Token
    {
      get
      {
        return mstr_Token;
      }
      set
      {
        mstr_Token = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Token"));
      }
    }

    private bool mbol_iPadUser = false;      
     [WC_DataStructure(true)]
    public bool iPadUser
    {
      get
      {
        return mbol_iPadUser;
      }
      set
      {
        mbol_iPadUser = value;
        OnPropertyChanged(new PropertyChangedEventArgs("iPadUser"));
      }
    }
    

    /// <summary>
    /// Unlike the other setters in this class, this one stores the value but calls no
    /// OnPropertyChanged, so listeners are not told when it changes.
    /// </summary>
    private bool mbol_ShowPasswords = false;      
    [WC_DataStructure(true)]
    public bool ShowPasswords
    {
      get
      {
        return mbol_ShowPasswords;
      }
      set
      {
        mbol_ShowPasswords = value;
      }
    }    

    #endregion
  }
}
