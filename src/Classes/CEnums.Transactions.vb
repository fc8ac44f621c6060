' Holds transaction-related enumerations nested in CEnums; two of them take different values
' depending on the ShvaInside compilation constant.
Namespace Classes
Partial Public Class CEnums

#If ShvaInside Then

    ''' <summary>
    ''' With ShvaInside defined, each member has its own value.
    ''' </summary>
    Public Enum Enu_DebitType
        CreditCard = 0
        RegularCredit = 1
    End Enum


    Public Enum Enu_InterfaceTypeOptions
        NetInterface = 1
        NormalCOM = 2
        NativeCOM = 3
    End Enum

#Else

    ''' <summary>
    ''' Here both members equal 1, so CreditCard = RegularCredit is True and code cannot tell them
    ''' apart. Likewise, all three interface types below equal 3.
    ''' </summary>
    Public Enum Enu_DebitType
        CreditCard = 1
        RegularCredit = 1
    End Enum


    Public Enum Enu_InterfaceTypeOptions
        NetInterface = 3
        NormalCOM = 3
        NativeCOM = 3
    End Enum


#End If

    Public Enum Enu_TransType
        Check = 0
        CreditCard = 1
        Rashum = 2
        ImmediateCharge = 3
        AuthorizingCC = 4
        MTI = 5
        StoredValue = 6
        Security = 7
        Loyalty = 8
        AdjustDebit = 9
        Report = 10
        TotalsReport = 11
        SpecificTransaction = 12
        PackageType = 13
    End Enum

    ''' <summary>
    ''' Unnumbered members continue from the previous value, so the first PayPass member is 3 and
    ''' the next is 4. 90 and 5 are then set explicitly, so 5 comes after 90 in declaration but not
    ''' in value.
    ''' </summary>
    Public Enum Enu_CreditEntryMode
        UnKnown = 0
        Swipe = 1
        Manual = 2
        CustomerPresentAuthorizationorAsMasterCardPayPass
        CustomerPresentAuthorizationorAsMasterCardPayPassandUsingEMVChip
        MagneticStripeReadwithoutTracksaredirect = 90
        ChipCardUsingEMVstandard = 5
        CreditEntryModeNotSpecified = 999


    End Enum

    ''' <summary>
    ''' SignatureDisable takes -1 so that 0 remains a real choice, AjaxPhp.
    ''' </summary>
    Public Enum Enu_SignatureServerType
        SignatureDisable = -1
        AjaxPhp = 0
        Terminal = 1
        SignatureServer = 2
    End Enum

    Public Enum Enu_TrxReaderEntity
        IsraelCards_OLD = 1
        SignatureServerURL = 2 '' Export from the Signature Server.
        IsraelCards = 3
        CardO = 4
        CreditGuard = 5
        IsraelCardsCross = 6     '' Israel Cards transactions from TGCell
        MigmanCards = 7
    End Enum

End Class

End Namespace
