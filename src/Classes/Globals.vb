' Holds application-wide shared state and helpers for the tester. The shared constructor fetches
' the singleton managers, loads the saved transaction list from a text file, and loads the last
' transaction from an XML file. SaveTransactions writes both back. PublicMessageFormShow disables
' the main form while the message form is up and re-enables it on hide. CommandInit fills a
' request from config values and FunctionInput. DllLog routes messages to the main form's log.
' ParseLastTranXml rebuilds LastTrans field by field from LastTransString.
Imports System.IO
Imports CaspitPayment
Imports SmartRetailTester.Forms
Imports SmartRetailTester.AshraitService
Imports System.Reflection
Imports UtilsLib
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization

Namespace Classes
Public Class Globals

    ''' <summary>
    ''' Both file paths are resolved from the config data directory once, before the shared
    ''' constructor body runs, so the loads there can use them.
    ''' </summary>
    Shared ReadOnly TransFile As String = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.CONFIG_INI_TYPE_DIR_DATA, "TransFile.txt")

    Shared ReadOnly TransXmlFile As String = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.CONFIG_INI_TYPE_DIR_DATA, "TransXmlFile.txt")

    Public Shared Property AshraitPCIDll As CAshraitPciDll

    Public Shared Property ErrorHandler As CErrorHandler

    Public Shared Property RegistryManager As CRegistryManager

    Public Shared Property HTTPRequest As CHttpRequest

    Public Shared Property FunctionInput As CFunctionInput

    Public Shared Property AshraitWS As CAshraitWs

    ''' <summary>
    ''' Filled from TransFile at type initialization; SaveTransactions writes it back.
    ''' </summary>
    Public Shared Property TransArray As ArrayOfString

    Public Shared Property Opener As FrmMain

    Public Shared Property myDelegatesNew As New CaspitPayment.MyDelegates

    Public Shared Property myDelegates As MyDelegates

    Public Shared Property steps As FrmSteps

    Public Shared Property renameForm As FrmRename

    ''' <summary>
    ''' LastTransString is the raw XML text and LastTrans is its parsed form; SaveTransactions
    ''' writes the raw text back unchanged.
    ''' </summary>
    Public Shared Property LastTrans As EMV_Output
    Public Shared Property LastTransString As String

    Public Shared BuildXmlButton As Boolean = False

    ''' <summary>
    ''' Created when the type initializes, so a single message form instance is shown and hidden
    ''' repeatedly.
    ''' </summary>
    Public Shared PublicMessageForm As FrmMessage = New FrmMessage()

    Public Shared Sub PublicMessageFormShow(show As Boolean)

        ' Runs on both the show and the hide path.
        UtilsLib.UtilsL.DeleteOnStartAndOnClose()

        If show Then
            ' On show, AshraitPCIDll, RegistryManager and Opener must already be set.
            AshraitPCIDll.InterfaceType = RegistryManager.GeneralOptions.InterfaceType

            ' Disabling Opener keeps the user on the message form until the hide call re-enables
            ' it.
            Opener.Enabled = False
            ' When SmartSignature is on, the form is not kept on top.
            PublicMessageForm.TopMost = Not RegistryManager.GeneralOptions.SmartSignature
            PublicMessageForm.Left = 377
            PublicMessageForm.Top = 477
            PublicMessageForm.Show()
            PublicMessageForm.Refresh()
            PublicMessageForm.Show()


        Else
            PublicMessageForm.Hide()
            Opener.Enabled = True
            ' On hide, any busy cursor left on the main form is reset.
            If (Not (Opener.Cursor = Cursors.Default)) Then
                Opener.Cursor = Cursors.Default
            End If

        End If


        PublicMessageForm.Refresh()

    End Sub

    ''' <summary>
    ''' ByRef lets the caller's variables be filled in place. Any exception is swallowed, so fields
    ''' set before a failure stay set and the later ones are left unset.
    ''' </summary>
    Public Shared Sub CommandInit(ByRef deal As RequestTreatment, ByRef input As Request)
        Try
            deal.IpAddress = UtilsL.ConfigIniValue(UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_IP, "")
            deal.Port = UtilsL.NumberString(UtilsL.ConfigIniValue(UtilsL.ConfigIniType.CONFIG_INI_TYPE_TERMINAL_PORT, ""))
            deal.Target = &H38
            deal.Senderform = steps
            ' The function code is padded to three digits, so a code of 5 becomes "005".
            input.Command = UtilsL.NumberString(CStr(FunctionInput.ApiFunctionCode)).ToString("D3")
        Catch ex As Exception

        End Try
    End Sub

    Public Shared Sub ClearInput(ByRef input As Request)

        ' Because input is ByRef, the caller's variable itself now refers to a fresh Request.
        input = New Request()

    End Sub

    ''' <summary>
    ''' Always returns 0. Messages are dropped while Opener is Nothing, which includes calls made
    ''' from the shared constructor.
    ''' </summary>
    Public Shared Function DllLog(sLogLine As String) As Integer
        If Not Opener Is Nothing Then
            Opener.AddToLog(sLogLine, True)
        End If
        DllLog = 0
    End Function

    ''' <summary>
    ''' Blank lines are skipped. If the file cannot be read, ReadAllLines throws before any line is
    ''' added, so an empty list is returned.
    ''' </summary>
    Private Shared Function LoadTransFromFile() As List(Of String)
        Dim lst As ArrayOfString = New ArrayOfString()
        Try
            For Each line As String In File.ReadAllLines(TransFile)
                If line <> String.Empty Then
                    lst.Add(line)
                End If
            Next
        Catch exception As Exception
            Globals.DllLog("The file could not be read")
            Globals.DllLog(exception.Message)
        End Try

        Return lst
    End Function

    ''' <summary>
    ''' Returns Deserialize's 0 or -1, or -1 if it throws; the shared constructor ignores the
    ''' result.
    ''' </summary>
    Private Shared Function LoadTransFromXmlFile() As Integer


        Try

            Return Deserialize()

        Catch exception As Exception

            Globals.DllLog("The file could not be read")
            Globals.DllLog(exception.Message)
            Return -1
        End Try


    End Function

    Public Shared Function SaveTransactions() As Integer

        Try

            ' The text file is written only when the list has entries, so an emptied list leaves
            ' the old file on disk.
            If TransArray.Count > 0 Then
                File.WriteAllLines(TransFile, TransArray.ToArray)
            End If
            ' The XML file is rewritten every time with LastTransString. Any failure in either
            ' write, including a TransArray of Nothing, gives -1.
            File.WriteAllText(TransXmlFile, LastTransString)

        Catch exception As Exception
            Globals.DllLog("Cannot Save All Transactions")
            Return -1
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' The singletons are taken first and the two loads run after them. Any load-time log calls go
    ''' nowhere, because Opener is still Nothing here.
    ''' </summary>
    Shared Sub New()
        AshraitPCIDll = CAshraitPciDll.GetInstance()
        ErrorHandler = CErrorHandler.GetInstance()
        RegistryManager = CRegistryManager.GetInstance()
        HTTPRequest = New CHttpRequest()
        AshraitWS = New CAshraitWs()
        TransArray = LoadTransFromFile()
        LoadTransFromXmlFile()
    End Sub

    ''' <summary>
    ''' Sets IsEmpty on each element that has no child nodes, so it is written in self-closing form.
    ''' The check runs before recursing, and only element children are visited.
    ''' </summary>
    Public Shared Sub CollapseEmptyElements(node As XmlElement)

        If Not node.IsEmpty Then
            If node.ChildNodes.Count = 0 Then
                node.IsEmpty = True
            End If
        End If

        For Each cldElem As XmlNode In node.ChildNodes
            If cldElem.NodeType = XmlNodeType.Element Then
                CollapseEmptyElements(CType(cldElem, XmlElement))
            End If
        Next


    End Sub


#Region "Serialization"

    Private Shared Function Deserialize() As Integer

        ' When the file is missing, LastTrans and LastTransString keep their current values.
        If Not File.Exists(TransXmlFile) Then
            Return -1
        End If

        Try

            ' The raw text is stored before parsing, so it survives a failed deserialization.
            LastTransString = File.ReadAllText(TransXmlFile)

            Dim reader As StringReader = New StringReader(LastTransString)
            ' If the deserialization below throws, LastTrans is left as this blank object and -1
            ' is returned.
            LastTrans = New EMV_Output()
            Dim serializer = New XmlSerializer(GetType(EMV_Output))
            LastTrans = DirectCast(serializer.Deserialize(reader), EMV_Output)
            Return 0

        Catch
            Return -1

        End Try

    End Function

    Public Shared Sub ParseLastTranXml()
        Dim trans As EMV_Output = New EMV_Output()
        Dim doc As XmlDocument = New XmlDocument()

        Try
            ' Each field takes the InnerXml of the first element with that tag, so escaped
            ' characters stay in their markup form. A missing tag makes the (0) lookup yield
            ' Nothing, which throws; the catch then shows the message box and leaves LastTrans
            ' unchanged.
            doc.LoadXml(LastTransString)
            trans.Command = doc.GetElementsByTagName("Command")(0).InnerXml
            trans.TerminalId = doc.GetElementsByTagName("TerminalId")(0).InnerXml
            trans.ResultCode = doc.GetElementsByTagName("ResultCode")(0).InnerXml
            trans.Status = doc.GetElementsByTagName("Status")(0).InnerXml
            trans.AshStatus = doc.GetElementsByTagName("AshStatus")(0).InnerXml
            trans.PanEntryMode = doc.GetElementsByTagName("PanEntryModeEntryMode")(0).InnerXml
            trans.CardName = doc.GetElementsByTagName("CardName")(0).InnerXml
            Dim expirationDateNodes = doc.GetElementsByTagName("ExpirationDate")
            ' ExpirationDate is the only tag allowed to be absent.
            If (Not expirationDateNodes Is Nothing) AndAlso expirationDateNodes.Count > 0 Then
                trans.ExpirationDate = expirationDateNodes(0).InnerXml
            End If
            trans.Manpik = doc.GetElementsByTagName("Manpik")(0).InnerXml
            trans.Brand = doc.GetElementsByTagName("Brand")(0).InnerXml
            trans.Solek = doc.GetElementsByTagName("Solek")(0).InnerXml
            trans.CardType = doc.GetElementsByTagName("CardType")(0).InnerXml
            trans.spType = doc.GetElementsByTagName("spType")(0).InnerXml
            trans.Amount = doc.GetElementsByTagName("Amount")(0).InnerXml
            trans.TranType = doc.GetElementsByTagName("TranType")(0).InnerXml
            trans.CreditTerms = doc.GetElementsByTagName("CreditTerms")(0).InnerXml
            trans.Currency = doc.GetElementsByTagName("Currency")(0).InnerXml
            trans.CurrencyName = doc.GetElementsByTagName("CurrencyName")(0).InnerXml
            trans.FileNo = doc.GetElementsByTagName("FileNo")(0).InnerXml
            trans.TermNo = doc.GetElementsByTagName("TermNo")(0).InnerXml
            trans.TermSeq = doc.GetElementsByTagName("TermSeq")(0).InnerXml
            trans.TerminalName = doc.GetElementsByTagName("TerminalName")(0).InnerXml
            trans.Retailer = doc.GetElementsByTagName("Retailer")(0).InnerXml
            trans.DateTime = doc.GetElementsByTagName("DateTime")(0).InnerXml
            trans.AuthManpikNo = doc.GetElementsByTagName("AuthManpikNo")(0).InnerXml
            trans.AuthCodeManpik = doc.GetElementsByTagName("AuthCodeManpik")(0).InnerXml
            trans.AuthSolekNo = doc.GetElementsByTagName("AuthSolekNo")(0).InnerXml
            trans.AuthCodeSolek = doc.GetElementsByTagName("AuthCodeSolek")(0).InnerXml
            trans.FirstPayment = doc.GetElementsByTagName("FirstPayment")(0).InnerXml
            trans.NotFirstPayment = doc.GetElementsByTagName("NotFirstPayment")(0).InnerXml
            trans.NoPayment = doc.GetElementsByTagName("NoPayment")(0).InnerXml
            trans.Uid = doc.GetElementsByTagName("Uid")(0).InnerXml
            trans.Rrn = doc.GetElementsByTagName("Rrn")(0).InnerXml
            trans.Tip = doc.GetElementsByTagName("Tip")(0).InnerXml
            trans.IpayAmount = doc.GetElementsByTagName("IpayAmount")(0).InnerXml
            trans.IpayNumber = doc.GetElementsByTagName("IpayNumber")(0).InnerXml
            trans.AddendumSettl = doc.GetElementsByTagName("AddendumSettl")(0).InnerXml
            trans.IpayPercent = doc.GetElementsByTagName("IpayPercent")(0).InnerXml
            trans.CashbackAmount = doc.GetElementsByTagName("CashbackAmount")(0).InnerXml
            trans.addendum1 = doc.GetElementsByTagName("addendum1")(0).InnerXml
            trans.parameterJ = doc.GetElementsByTagName("parameterJ")(0).InnerXml
            trans.appVersion = doc.GetElementsByTagName("appVersion")(0).InnerXml
            trans.Xfield = doc.GetElementsByTagName("Xfield")(0).InnerXml
            trans.Mti = doc.GetElementsByTagName("Mti")(0).InnerXml
            trans.Pan = doc.GetElementsByTagName("Pan")(0).InnerXml
            trans.AddendumSettl = doc.GetElementsByTagName("AddendumSettl")(0).InnerXml
            trans.CardInside = doc.GetElementsByTagName("CardInside")(0).InnerXml
            trans.BlockAutoSwitchBatchDelete = doc.GetElementsByTagName("BlockAutoSwitchBatchDelete")(0).InnerXml
            trans.PinpadLock = doc.GetElementsByTagName("PinpadLock")(0).InnerXml
            trans.CardHash = doc.GetElementsByTagName("CardHash")(0).InnerXml
            trans.ExtraInfo = doc.GetElementsByTagName("ExtraInfo")(0).InnerXml
            trans.SwitchEnabled = doc.GetElementsByTagName("SwitchEnabled")(0).InnerXml
            trans.SwitchName = doc.GetElementsByTagName("SwitchName")(0).InnerXml
            trans.SwitchStatus = doc.GetElementsByTagName("SwitchStatus")(0).InnerXml
            trans.SwitchId = doc.GetElementsByTagName("SwitchId")(0).InnerXml
            trans.CardEntryTimeout = doc.GetElementsByTagName("CardEntryTimeout")(0).InnerXml
            trans.PossibleCreditTermsString = doc.GetElementsByTagName("PossibleCreditTermsString")(0).InnerXml
            trans.PinEntryTimeout = doc.GetElementsByTagName("PinEntryTimeout")(0).InnerXml
            ' LastTrans is replaced here, before SlipLang is read, so a missing SlipLang tag still
            ' leaves the new object in LastTrans, without SlipLang set.
            Globals.LastTrans = trans
            trans.SlipLang = doc.GetElementsByTagName("SlipLang")(0).InnerXml
        Catch ex As Exception
            ' The error is shown with the method name as the caption.
            MessageBox.Show(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try

    End Sub

#End Region



End Class
End Namespace
