/*
 * Carries one payment header: profile and payment type ids, payment and apply dates, amount,
 * reference and check numbers, posting state, batch names, credit card details and a list of
 * WC_InvoicePayment rows. Each scalar property is marked [WC_DataStructure(true)], and its setter
 * stores the value and then passes a new PropertyChangedEventArgs with the property's name to the
 * inherited OnPropertyChanged. InvoicePayments is the exception: it has neither the attribute nor
 * a notification. No setter compares the old and new values, so assigning an unchanged value still
 * reports a change.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace TeltaTia
{

  /// <summary>
  /// Unlike WC_OptionalRevenueItem, which passes plain names, this class builds the
  /// PropertyChangedEventArgs itself for each notification.
  /// </summary>
  public class WC_PaymentHeader : WC_DataStructureBase
  {

    private int mint_PaymentHeaderID = 0;
    private int mint_ProfileID = 0;
    /// <summary>
    /// PaymentDate and ApplyDate are separate fields with the same starting value, the date at
    /// construction; nothing here keeps them equal or ordered.
    /// </summary>
    private DateTime mdte_PaymentDate = DateTime.Today;
    private DateTime mdte_ApplyDate = DateTime.Today;
    private int mint_PaymentTypeID = 0;
    /// <summary>
    /// Amount is a double, so sums carry binary rounding; for example, 0.1 + 0.2 gives
    /// 0.30000000000000004.
    /// </summary>
    private double mdbl_Amount = 0;
    /// <summary>
    /// String fields start as empty strings rather than null. A setter stores whatever it receives,
    /// null included, so readers cannot assume a value is non-null after it has been assigned.
    /// </summary>
    private string mstr_Refno = "";
    private string mstr_CheckNum = "";
    private string mstr_Notes = "";
    private DateTime mdte_DateCreated = DateTime.Today;
    private DateTime mdte_DateChanged = DateTime.Today;
    private string mstr_ChangedBy = "";
    /// <summary>
    /// Posted starts false while DatePosted already holds today's date, so DatePosted alone does
    /// not show whether the header was posted; read Posted for that.
    /// </summary>
    private bool mbol_Posted = false;
    private DateTime mdte_DatePosted = DateTime.Today;
    private string mstr_Batch_Creation = "";
    private string mstr_Batch_Posting = "";
    private string mstr_PaymentSource = "";
    /// <summary>
    /// Card fields are plain strings that this class never parses, so CC_ValidThrough and
    /// CC_BillingZip, for instance, are kept exactly as the caller formats them.
    /// </summary>
    private string mstr_CC_CreditCardNum = "";
    private string mstr_CC_ValidThrough = "";
    private string mstr_CC_NameOnCard = "";
    private string mstr_CC_BillingAddress1 = "";
    private string mstr_CC_BillingAddress2 = "";
    private string mstr_CC_BillingCity = "";
    private string mstr_CC_BillingState = "";
    private string mstr_CC_BillingZip = "";
    private string mstr_CC_BillingZipExt = "";
    private string mstr_CC_PIN = "";
    private string mstr_CC_PhoneNum = "";
    private string mstr_CC_TypeOfCard = "";
    private string mstr_PostedBy = "";
    /// <summary>
    /// Created empty with each header, so InvoicePayments is non-null until something assigns null
    /// to it.
    /// </summary>
    private List<WC_InvoicePayment> mlst_InvoicePayments = new List<WC_InvoicePayment>();

    /// <summary>
    /// The attribute is applied with true on every scalar property of this class; the class itself
    /// never reads it.
    /// </summary>
    [WC_DataStructure(true)]
    public int PaymentHeaderID
    {
      get
      {
        return (mint_PaymentHeaderID);
      }
      set
      {
        mint_PaymentHeaderID = value;
        // The name is a string literal, so renaming the property means renaming the literal with
        // it.
        OnPropertyChanged(new PropertyChangedEventArgs("PaymentHeaderID"));
      }
    }

    [WC_DataStructure(true)]
    public int ProfileID
    {
      get
      {
        return (mint_ProfileID);
      }
      set
      {
        mint_ProfileID = value;
        OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
      }
    }

    [WC_DataStructure(true)]
    public DateTime PaymentDate
    {
      get
      {
        return (mdte_PaymentDate);
      }
      set
      {
        mdte_PaymentDate = value;
        OnPropertyChanged(new PropertyChangedEventArgs("PaymentDate"));
      }
    }

    [WC_DataStructure(true)]
    public DateTime ApplyDate
    {
      get
      {
        return (mdte_ApplyDate);
      }
      set
      {
        mdte_ApplyDate = value;
        OnPropertyChanged(new PropertyChangedEventArgs("ApplyDate"));
      }
    }

    /// <summary>
    /// An integer id only. The card fields below are kept whether or not this id refers to a card
    /// type, and nothing here clears them when it changes.
    /// </summary>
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

    /// <summary>
    /// Stored as given, with no check on sign or scale, so a zero or negative amount is kept.
    /// </summary>
    [WC_DataStructure(true)]
    public double Amount
    {
      get
      {
        return (mdbl_Amount);
      }
      set
      {
        mdbl_Amount = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Amount"));
      }
    }

    /// <summary>
    /// Refno and CheckNum are independent strings; setting one leaves the other unchanged, and
    /// neither depends on PaymentTypeID.
    /// </summary>
    [WC_DataStructure(true)]
    public string Refno
    {
      get
      {
        return (mstr_Refno);
      }
      set
      {
        mstr_Refno = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Refno"));
      }
    }

    [WC_DataStructure(true)]
    public string CheckNum
    {
      get
      {
        return (mstr_CheckNum);
      }
      set
      {
        mstr_CheckNum = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CheckNum"));
      }
    }

    [WC_DataStructure(true)]
    public string Notes
    {
      get
      {
        return (mstr_Notes);
      }
      set
      {
        mstr_Notes = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Notes"));
      }
    }

    /// <summary>
    /// DateCreated and DateChanged are never updated by other setters; setting Amount, for
    /// instance, leaves DateChanged as it was.
    /// </summary>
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
    public string ChangedBy
    {
      get
      {
        return (mstr_ChangedBy);
      }
      set
      {
        mstr_ChangedBy = value;
        OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
      }
    }

    /// <summary>
    /// Setting Posted does not touch DatePosted or PostedBy, so callers must set each one that
    /// applies.
    /// </summary>
    [WC_DataStructure(true)]
    public bool Posted
    {
      get
      {
        return (mbol_Posted);
      }
      set
      {
        mbol_Posted = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Posted"));
      }
    }

    [WC_DataStructure(true)]
    public DateTime DatePosted
    {
      get
      {
        return (mdte_DatePosted);
      }
      set
      {
        mdte_DatePosted = value;
        OnPropertyChanged(new PropertyChangedEventArgs("DatePosted"));
      }
    }

    [WC_DataStructure(true)]
    public string Batch_Creation
    {
      get
      {
        return (mstr_Batch_Creation);
      }
      set
      {
        mstr_Batch_Creation = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Batch_Creation"));
      }
    }

    [WC_DataStructure(true)]
    public string Batch_Posting
    {
      get
      {
        return (mstr_Batch_Posting);
      }
      set
      {
        mstr_Batch_Posting = value;
        OnPropertyChanged(new PropertyChangedEventArgs("Batch_Posting"));
      }
    }

    [WC_DataStructure(true)]
    public string PaymentSource
    {
      get
      {
        return (mstr_PaymentSource);
      }
      set
      {
        mstr_PaymentSource = value;
        OnPropertyChanged(new PropertyChangedEventArgs("PaymentSource"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_CreditCardNum
    {
      get
      {
        return (mstr_CC_CreditCardNum);
      }
      set
      {
        mstr_CC_CreditCardNum = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_CreditCardNum"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_ValidThrough
    {
      get
      {
        return (mstr_CC_ValidThrough);
      }
      set
      {
        mstr_CC_ValidThrough = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_ValidThrough"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_NameOnCard
    {
      get
      {
        return (mstr_CC_NameOnCard);
      }
      set
      {
        mstr_CC_NameOnCard = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_NameOnCard"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_BillingAddress1
    {
      get
      {
        return (mstr_CC_BillingAddress1);
      }
      set
      {
        mstr_CC_BillingAddress1 = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingAddress1"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_BillingAddress2
    {
      get
      {
        return (mstr_CC_BillingAddress2);
      }
      set
      {
        mstr_CC_BillingAddress2 = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingAddress2"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_BillingCity
    {
      get
      {
        return (mstr_CC_BillingCity);
      }
      set
      {
        mstr_CC_BillingCity = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingCity"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_BillingState
    {
      get
      {
        return (mstr_CC_BillingState);
      }
      set
      {
        mstr_CC_BillingState = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingState"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_BillingZip
    {
      get
      {
        return (mstr_CC_BillingZip);
      }
      set
      {
        mstr_CC_BillingZip = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingZip"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_BillingZipExt
    {
      get
      {
        return (mstr_CC_BillingZipExt);
      }
      set
      {
        mstr_CC_BillingZipExt = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_BillingZipExt"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_PIN
    {
      get
      {
        return (mstr_CC_PIN);
      }
      set
      {
        mstr_CC_PIN = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_PIN"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_PhoneNum
    {
      get
      {
        return (mstr_CC_PhoneNum);
      }
      set
      {
        mstr_CC_PhoneNum = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_PhoneNum"));
      }
    }

    [WC_DataStructure(true)]
    public string CC_TypeOfCard
    {
      get
      {
        return (mstr_CC_TypeOfCard);
      }
      set
      {
        mstr_CC_TypeOfCard = value;
        OnPropertyChanged(new PropertyChangedEventArgs("CC_TypeOfCard"));
      }
    }

    [WC_DataStructure(true)]
    public string PostedBy
    {
      get
      {
        return (mstr_PostedBy);
      }
      set
      {
        mstr_PostedBy = value;
        OnPropertyChanged(new PropertyChangedEventArgs("PostedBy"));
      }
    }

    /// <summary>
    /// Returns the live list, so Add or Remove on it changes this header's contents without any
    /// OnPropertyChanged call. Replacing the list through the setter raises no notification either.
    /// </summary>
    public List<WC_InvoicePayment> InvoicePayments
    {
      get
      {
        return mlst_InvoicePayments;
      }
      set
      {
        // Takes the caller's list reference as it is, so later changes the caller makes to that
        // list show up here too.
        mlst_InvoicePayments = value;
      }
    }

  }

}
