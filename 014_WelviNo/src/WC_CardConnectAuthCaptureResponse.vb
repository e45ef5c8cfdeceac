''' <summary>
''' Holds the fields of a card authorization and capture response as plain strings, with no base
''' class and no change notification. Succeeded derives a pass or fail result from respstat alone
''' and ignores respcode, resptext and every other field. Each value stays exactly as assigned, with
''' no parsing or conversion.
''' </summary>
Public Class WC_CardConnectAuthCaptureResponse

  Public ReadOnly Property Succeeded() As Boolean
    Get
      ' A respstat of Nothing compares as an empty string in Visual Basic, so an unfilled object
      ' returns False rather than throwing. For example, "A" returns True, while "B" or Nothing
      ' returns False.
      If respstat = "A" Then
        Return True
      Else
        Return False
      End If
    End Get
  End Property

  ''' <summary>
  ''' The backing fields have no initializers, so every property reads Nothing until it is assigned.
  ''' </summary>
  Private m_respstat As String
  Public Property respstat() As String
    Get
      Return m_respstat
    End Get
    Set(value As String)
      m_respstat = value
    End Set
  End Property

  Private m_retref As String
  Public Property retref() As String
    Get
      Return m_retref
    End Get
    Set(value As String)
      m_retref = value
    End Set
  End Property

  Private m_account As String
  Public Property account() As String
    Get
      Return m_account
    End Get
    Set(value As String)
      m_account = value
    End Set
  End Property

  Private m_token As String
  Public Property token() As String
    Get
      Return m_token
    End Get
    Set(value As String)
      m_token = value
    End Set
  End Property

  ''' <summary>
  ''' amount is kept as a String. Any numeric use requires the caller to parse it, and this class
  ''' performs no conversion or validation.
  ''' </summary>
  Private m_amount As String
  Public Property amount() As String
    Get
      Return m_amount
    End Get
    Set(value As String)
      m_amount = value
    End Set
  End Property

  Private m_merchid As String
  Public Property merchid() As String
    Get
      Return m_merchid
    End Get
    Set(value As String)
      m_merchid = value
    End Set
  End Property

  ''' <summary>
  ''' respcode and resptext are stored only. Succeeded does not read them, so a failure reason must
  ''' be taken from these properties directly.
  ''' </summary>
  Private m_respcode As String
  Public Property respcode() As String
    Get
      Return m_respcode
    End Get
    Set(value As String)
      m_respcode = value
    End Set
  End Property

  Private m_resptext As String
  Public Property resptext() As String
    Get
      Return m_resptext
    End Get
    Set(value As String)
      m_resptext = value
    End Set
  End Property

  Private m_respproc As String
  Public Property respproc() As String
    Get
      Return m_respproc
    End Get
    Set(value As String)
      m_respproc = value
    End Set
  End Property

  Private m_avsresp As String
  Public Property avsresp() As String
    Get
      Return m_avsresp
    End Get
    Set(value As String)
      m_avsresp = value
    End Set
  End Property

  Private m_cvvresp As String
  Public Property cvvresp() As String
    Get
      Return m_cvvresp
    End Get
    Set(value As String)
      m_cvvresp = value
    End Set
  End Property

  Private m_authcode As String
  Public Property authcode() As String
    Get
      Return m_authcode
    End Get
    Set(value As String)
      m_authcode = value
    End Set
  End Property

  ''' <summary>
  ''' signature, commcard and emv are stored exactly as assigned. Nothing in this class reads them.
  ''' </summary>
  Private m_signature As String
  Public Property signature() As String
    Get
      Return m_signature
    End Get
    Set(value As String)
      m_signature = value
    End Set
  End Property

  Private m_commcard As String
  Public Property commcard() As String
    Get
      Return m_commcard
    End Get
    Set(value As String)
      m_commcard = value
    End Set
  End Property

  Private m_emv As String
  Public Property emv() As String
    Get
      Return m_emv
    End Get
    Set(value As String)
      m_emv = value
    End Set
  End Property

End Class
