''' <summary>
''' Holds one terminal transaction result as plain strings. No field is parsed or checked, and any
''' property that is never set stays Nothing.
''' </summary>
Public Class EMV_Output
    ''' <summary>
    ''' Command keeps its value in _command1 exactly as assigned, with no trimming or case change,
    ''' so any comparison made against it sees the raw text from whoever set it.
    ''' </summary>
    Property Command As String
        Get
            Return _command1
        End Get
        Set(ByVal value As String)
            _command1 = value
        End Set
    End Property
    Property TerminalId As String
        Get
            Return _terminalId1
        End Get
        Set(ByVal value As String)
            _terminalId1 = value
        End Set
    End Property
    Property Status As String
        Get
            Return _status1
        End Get
        Set(ByVal value As String)
            _status1 = value
        End Set
    End Property
    ''' <summary>
    ''' AshStatus and Status have separate backing fields, and setting one never changes the other,
    ''' so a caller that needs both must assign both.
    ''' </summary>
    Property AshStatus As String
        Get
            Return _ashStatus1
        End Get
        Set(ByVal value As String)
            _ashStatus1 = value
        End Set
    End Property
    Property PanEntryMode As String
        Get
            Return _panEntryMode1
        End Get
        Set(ByVal value As String)
            _panEntryMode1 = value
        End Set
    End Property
    Property CardName As String
        Get
            Return _cardName1
        End Get
        Set(ByVal value As String)
            _cardName1 = value
        End Set
    End Property
    Property ExpirationDate As String
        Get
            Return _expirationDate1
        End Get
        Set(ByVal value As String)
            _expirationDate1 = value
        End Set
    End Property
    ''' <summary>
    ''' Manpik and Solek are unrelated stores, each with its own field, and the matching
    ''' authorisation values live in separate auto-implemented properties further down.
    ''' </summary>
    Property Manpik As String
        Get
            Return _manpik1
        End Get
        Set(ByVal value As String)
            _manpik1 = value
        End Set
    End Property
    Property Brand As String
        Get
            Return _brand1
        End Get
        Set(ByVal value As String)
            _brand1 = value
        End Set
    End Property
    Property Solek As String
        Get
            Return _solek1
        End Get
        Set(ByVal value As String)
            _solek1 = value
        End Set
    End Property
    Property CardType As String
        Get
            Return _cardType1
        End Get
        Set(ByVal value As String)
            _cardType1 = value
        End Set
    End Property
    Property spType As String
        Get
            Return _spType1
        End Get
        Set(ByVal value As String)
            _spType1 = value
        End Set
    End Property
    ''' <summary>
    ''' Amount holds text, not a number. Nothing here converts it, and an empty string and Nothing
    ''' remain distinct values, so any arithmetic is left to the reader of this object.
    ''' </summary>
    Property Amount As String
        Get
            Return _amount1
        End Get
        Set(ByVal value As String)
            _amount1 = value
        End Set
    End Property
    Property TranType As String
        Get
            Return _tranType1
        End Get
        Set(ByVal value As String)
            _tranType1 = value
        End Set
    End Property
    ''' <summary>
    ''' CreditTerms is stored apart from PossibleCreditTermsString, and neither value is checked
    ''' against the other.
    ''' </summary>
    Property CreditTerms As String
        Get
            Return _creditTerms1
        End Get
        Set(ByVal value As String)
            _creditTerms1 = value
        End Set
    End Property
    Property Currency As String
        Get
            Return _currency1
        End Get
        Set(ByVal value As String)
            _currency1 = value
        End Set
    End Property
    Property CurrencyName As String
        Get
            Return _currencyName1
        End Get
        Set(ByVal value As String)
            _currencyName1 = value
        End Set
    End Property
    ''' <summary>
    ''' FileNo is the last property with an explicit field, and every property after it up to
    ''' ResultCode is auto-implemented.
    ''' </summary>
    Property FileNo As String
        Get
            Return _fileNo1
        End Get
        Set(ByVal value As String)
            _fileNo1 = value
        End Set
    End Property
    ''' <summary>
    ''' From here on the properties are auto-implemented. They behave like the ones above, which use
    ''' explicit backing fields declared at the end of the class.
    ''' </summary>
    Property TermNo As String
    Property TermSeq As String
    Property TerminalName As String
    Property Retailer As String
    ''' <summary>
    ''' A property named DateTime shadows the framework type inside this class, so code added here
    ''' that needs the type itself must write System.DateTime.
    ''' </summary>
    Property DateTime As String
    Property AuthManpikNo As String
    Property AuthCodeManpik As String
    Property AuthSolekNo As String
    Property AuthCodeSolek As String
    ''' <summary>
    ''' FirstPayment, NotFirstPayment and NoPayment are independent strings, and nothing checks that
    ''' they agree with each other or with Amount.
    ''' </summary>
    Property FirstPayment As String
    Property NotFirstPayment As String
    Property NoPayment As String
    Property Uid As String
    Property Rrn As String
    ''' <summary>
    ''' Tip, CashbackAmount and the Ipay values are kept apart from Amount and never summed into it.
    ''' </summary>
    Property Tip As String
    Property IpayAmount As String
    Property IpayNumber As String
    Property IpayPercent As String
    Property CashbackAmount As String
    Property addendum1 As String
    Property parameterJ As String
    Property appVersion As String
    Property Xfield As String
    ''' <summary>
    ''' Unlike every other property, setting this one also writes to the log.
    ''' </summary>
    Property ResultCode As String
        Set(ByVal value As String)
            _resultCode1 = value
            ' This runs on every assignment, including repeated values and Nothing, so each set
            ' adds one log line. The field is stored first, so the value is kept even if logging
            ' throws.
            Classes.Globals.Opener.AddToLog("Result Code: " & value, False)
        End Set
        Get
            ' The getter only returns the stored field, so reading ResultCode writes nothing to
            ' the log, however often it is read.
            Return _resultCode1
        End Get
    End Property
    ''' <summary>
    ''' Auto-implemented properties resume after ResultCode and behave like the earlier ones.
    ''' </summary>
    Property Mti As String
    Property Pan As String
    Property AddendumSettl As String
    Property CardInside As String
    ''' <summary>
    ''' BlockAutoSwitchBatchDelete, PinpadLock and CardInside hold flags as text, so values such as
    ''' "1" and "True" are not normalised and stay different.
    ''' </summary>
    Property BlockAutoSwitchBatchDelete As String
    Property PinpadLock As String
    Property CardHash As String
    Property ExtraInfo As String
    Property SwitchEnabled As String
    Property SwitchName As String
    Property SwitchStatus As String
    Property SwitchId As String
    ''' <summary>
    ''' The timeout values are raw strings with no unit or range applied here.
    ''' </summary>
    Property CardEntryTimeout As String
    Property PinEntryTimeout As String
    Property SlipLang As String
    Property PossibleCreditTermsString As String

    ''' <summary>
    ''' These backing fields serve the explicit properties above and are read or written only
    ''' through them.
    ''' </summary>
    Private _tranType1 As String
    Private _amount1 As String
    Private _spType1 As String
    Private _cardType1 As String
    Private _solek1 As String
    Private _brand1 As String
    Private _manpik1 As String
    Private _expirationDate1 As String
    Private _cardName1 As String
    Private _panEntryMode1 As String
    Private _ashStatus1 As String
    Private _status1 As String
    ''' <summary>
    ''' Only the ResultCode accessors touch _resultCode1. Assigning the field directly would skip
    ''' the log line that the setter writes.
    ''' </summary>
    Private _resultCode1 As String
    Private _terminalId1 As String
    Private _command1 As String

    ''' <summary>
    ''' The blank line before this group carries no meaning, and these four fields back CreditTerms,
    ''' Currency, CurrencyName and FileNo like the fields above them.
    ''' </summary>
    Private _creditTerms1 As String
    Private _currency1 As String
    Private _currencyName1 As String
    Private _fileNo1 As String


End Class
