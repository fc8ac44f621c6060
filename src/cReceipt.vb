' Holds the fields of one transaction receipt for JSON through Newtonsoft.Json, with a Description
' attribute giving each public property's label. Six properties keep raw text in private fields
' through their setters and format it in their getters, so reading never alters what was stored.
' The barcode image is drawn on demand from the text in K and is kept out of JSON.
Imports System.ComponentModel
Imports Newtonsoft.Json

'******************************************
'This class represents a transaction receipt.
'The formatted values are returned by the properties,
'the barcode image is built from the customer identity.
'******************************************
Public Class cReceipt
    <Description("TranId")>
    Public Property I As Integer

    <Description("TerminalID")>
    Public Property O As String

    <Description("ATM")>
    Public Property B As String

    'Raw values, formatted by the properties below
    <JsonIgnore>
    Private tranDate As String
    Private tranTime As String
    <JsonIgnore>
    Private tranType As String
    <JsonIgnore>
    Private amount As String
    <JsonIgnore>
    Private debitValue As String
    <JsonIgnore>
    Private totalAmount As String

    ''' <summary>
    ''' Expects at least eight characters: "15032024" reads as "15/03/2024". A shorter or unset
    ''' value makes Substring throw.
    ''' </summary>
    <Description("TranDate")>
    Public Property D As String
        Get
            'DDMMYYYY -> DD/MM/YYYY
            Return tranDate.Substring(0, 2) & "/" & tranDate.Substring(2, 2) & "/" & tranDate.Substring(4, 4)
        End Get
        Set(ByVal value As String)
            tranDate = value
        End Set
    End Property

    ''' <summary>
    ''' Needs six characters: "093015" reads as "09:30:15".
    ''' </summary>
    <Description("TranTime")>
    Public Property T As String
        Get
            'HHMMSS -> HH:MM:SS
            Return tranTime.Substring(0, 2) & ":" & tranTime.Substring(2, 2) & ":" & tranTime.Substring(4, 2)
        End Get
        Set(ByVal value As String)
            tranTime = value
        End Set
    End Property

    ''' <summary>
    ''' Only the raw codes "1" and "2" have a fixed Hebrew label. Any other code, including an unset
    ''' one, reads as an empty string.
    ''' </summary>
    <Description("TranType")>
    Public Property Y As String
        Get
            Dim sTranType As String = String.Empty
            Select Case tranType
                Case "1"
                    sTranType = "משיכת מזומנים"
                Case "2"
                    sTranType = "משיכה ללא מע''מ"
            End Select
            Return sTranType
        End Get
        Set(ByVal value As String)
            tranType = value
        End Set
    End Property

    ''' <summary>
    ''' Treats the last two digits as the fraction: "12345" reads as "123.45". With fewer than two
    ''' characters the Insert index is negative and throws.
    ''' </summary>
    <Description("Amount")>
    Public Property A As String
        Get
            Return amount.Insert(amount.Length - 2, ".")
        End Get
        Set(ByVal value As String)
            amount = value
        End Set
    End Property

    ''' <summary>
    ''' Puts the raw digits after "0.": "5" reads as "0.5", and an unset value reads as "0.".
    ''' </summary>
    <Description("DebitValue")>
    Public Property S As String
        Get
            Return "0." & debitValue
        End Get
        Set(ByVal value As String)
            debitValue = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as A: "100" reads as "1.00".
    ''' </summary>
    <Description("TotalAmount")>
    Public Property F As String
        Get
            Return totalAmount.Insert(totalAmount.Length - 2, ".")
        End Get
        Set(ByVal value As String)
            totalAmount = value
        End Set
    End Property

    <Description("Last4Digits")>
    Public Property L As String

    <Description("Identity")>
    Public Property K As String

    <Description("CustomerName")>
    Public Property N As String

    <Description("ResultCode")>
    Public Property R As String

    ''' <summary>
    ''' Built anew on each read from the Encode call, which is given CODE128, the text of K and a
    ''' 150 by 20 size. JsonIgnore keeps the image out of the serialized receipt.
    ''' </summary>
    <JsonIgnore>
    Public ReadOnly Property BarcodeImage As Image
        Get
            Dim barcode As New BarcodeLib.Barcode()
            barcode.EncodedType = BarcodeLib.TYPE.CODE39
            barcode.RawData = K
            Return barcode.Encode(BarcodeLib.TYPE.CODE128, K, 150, 20)
        End Get
    End Property
End Class
