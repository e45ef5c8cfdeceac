/*
 * Holds one payment type record: its id, PaymentType text and description, ledger account strings,
 * normal balance, accounting package and card gateway ids, and flags for the kind of payment.
 * Every property carries [WC_DataStructure(true)], and each setter stores its value and then
 * passes a new PropertyChangedEventArgs with the property's name to the inherited
 * OnPropertyChanged. Nothing is computed; each getter returns its field unchanged.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{

  public class WC_PaymentTypes : WC_DataStructureBase
  {

    /// <summary>
    /// Shares its name with PaymentTypeID on WC_PaymentHeader and WC_OptionalRevenueItem; this
    /// class holds no reference to either.
    /// </summary>
    private int mint_PaymentTypeID = 0;
    private string mstr_PaymentType = "";
    private string mstr_Descr = "";
    private string mstr_GLAccountNum = "";
    /// <summary>
    /// NormalBalance is free text with no set of allowed values, so any comparison must match the
    /// stored spelling and case.
    /// </summary>
    private string mstr_NormalBalance = "";
    private DateTime mdte_DateChanged = DateTime.Today;
    private DateTime mdte_DateCreated = DateTime.Today;
    /// <summary>
    /// DebitAccount, CreditAccount and GLAccountNum are three separate strings; setting one never
    /// fills or checks the others.
    /// </summary>
    private string mstr_DebitAccount = "";
    private string mstr_CreditAccount = "";
    /// <summary>
    /// CashBasis is stored apart from the kind flags below, and turning it on or off changes none
    /// of them.
    /// </summary>
    private bool mbol_CashBasis = false;
    /// <summary>
    /// CreditCardType, CashType, CheckType and ACHType are four independent booleans. Nothing here
    /// keeps exactly one of them true, so a type may have several set or none.
    /// </summary>
    private bool mbol_CreditCardType = false;
    private int mint_AccountingPackageID = 0;
    /// <summary>
    /// CCGatewayID starts at 0 and is kept even when CreditCardType is false.
    /// </summary>
    private int mint_CCGatewayID = 0;
    private bool mbol_CashType = false;
    private bool mbol_CheckType = false;
    private bool mbol_ACHType = false;

    [WC_DataStructure(true)]
    public int PaymentTypeID
    {
      get
      {
        return (mint_PaymentTypeID);
      }
      set
      {
        mint_PaymentTypeID = value;
        OnPropertyChanged(new PropertyChangedEventArgs("PaymentTypeID"));
      }
    }

    [WC_DataStructure(true)]
    public string PaymentType
    {
      get
      {
        return (mstr_PaymentType);
      }
      set
      {
        mstr_PaymentType = value;
        OnPropertyChanged(new PropertyChangedEventArgs("PaymentType"));
      }
    }

    [WC_DataStructure(true)]
    public string Descr
    {
      get
      {
        return (mstr_Descr);
      }
      set
      {
        mstr_Descr = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
      }
    }

    [WC_DataStructure(true)]
    public string GLAccountNum
    {
      get
      {
        return (mstr_GLAccountNum);
      }
      set
      {
        mstr_GLAccountNum = value;
        OnPropertyChanged(new PropertyChangedEventArgs("GLAccountNum"));
      }
    }

    [WC_DataStructure(true)]
    public string NormalBalance
    {
      get
      {
        return (mstr_NormalBalance);
      }
      set
      {
        mstr_NormalBalance = value;
        OnPropertyChanged(new PropertyChangedEventArgs("NormalBalance"));
      }
    }

    /// <summary>
    /// DateChanged is never refreshed by other setters; it changes only when assigned directly, and
    /// it starts at the construction date.
    /// </summary>
    [WC_DataStructure(true)]
    public DateTime DateChanged
    {
      get
      {
        return (mdte_DateChanged);
      }
      set
      {
        mdte_DateChanged = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
      }
    }

    [WC_DataStructure(true)]
    public DateTime DateCreated
    {
      get
      {
        return (mdte_DateCreated);
      }
      set
      {
        mdte_DateCreated = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
      }
    }

    [WC_DataStructure(true)]
    public string DebitAccount
    {
      get
      {
        return (mstr_DebitAccount);
      }
      set
      {
        mstr_DebitAccount = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DebitAccount"));
      }
    }

    [WC_DataStructure(true)]
    public string CreditAccount
    {
      get
      {
        return (mstr_CreditAccount);
      }
      set
      {
        mstr_CreditAccount = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CreditAccount"));
      }
    }

    [WC_DataStructure(true)]
    public bool CashBasis
    {
      get
      {
        return (mbol_CashBasis);
      }
      set
      {
        mbol_CashBasis = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CashBasis"));
      }
    }

    /// <summary>
    /// Setting this flag does not clear CashType, CheckType or ACHType, so callers that want one
    /// kind only must reset the others themselves.
    /// </summary>
    [WC_DataStructure(true)]
    public bool CreditCardType
    {
      get
      {
        return (mbol_CreditCardType);
      }
      set
      {
        mbol_CreditCardType = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CreditCardType"));
      }
    }

    [WC_DataStructure(true)]
    public int AccountingPackageID
    {
      get
      {
        return (mint_AccountingPackageID);
      }
      set
      {
        mint_AccountingPackageID = value;
        OnPropertyChanged(new PropertyChangedEventArgs("AccountingPackageID"));
      }
    }

    [WC_DataStructure(true)]
    public int CCGatewayID
    {
      get
      {
        return (mint_CCGatewayID);
      }
      set
      {
        mint_CCGatewayID = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CCGatewayID"));
      }
    }

    [WC_DataStructure(true)]
    public bool CashType
    {
      get
      {
        return (mbol_CashType);
      }
      set
      {
        mbol_CashType = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CashType"));
      }
    }

    [WC_DataStructure(true)]
    public bool CheckType
    {
      get
      {
        return (mbol_CheckType);
      }
      set
      {
        mbol_CheckType = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CheckType"));
      }
    }

    [WC_DataStructure(true)]
    public bool ACHType
    {
      get
      {
        return (mbol_ACHType);
      }
      set
      {
        mbol_ACHType = value;
        OnPropertyChanged(new PropertyChangedEventArgs("ACHType"));
      }
    }
  }

}
