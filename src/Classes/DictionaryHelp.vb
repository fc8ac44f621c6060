' Annotates XML output with human-readable help text by looking up each simple element's tag name
' and value in a shared, fixed table of descriptions. AddCommentsToXml breaks the XML into one
' piece per element boundary and passes each piece's tag and text to GetHelpText. GetHelpText
' builds a key from the tag name plus, for short values, the value itself, and returns the
' matching text or an empty string. The table is filled on the first lookup by SetDictionaryHelp
' and is then shared by every later call. Because keys are plain string concatenations, a value
' matches only if its exact text (sign, leading zeros, case) was registered.
Imports UtilsLib
Namespace Classes
    ''' <summary>
    ''' Every member is Shared, so callers use the class without creating an instance; the only
    ''' state is the lookup table in DictionaryHelps.
    ''' </summary>
    Class DictionaryHelp
        ''' <summary>
        ''' Keys are a tag name with the value text appended and no separator, such as
        ''' "Currency376"; the stored value is the help text. The default comparer for Dictionary(Of
        ''' String, String) is ordinal and case-sensitive, which is why several tags are registered
        ''' under two spellings further down. The table stays empty until GetHelpText fills it on
        ''' first use and is then shared by all callers in the process.
        ''' </summary>
        Private Shared ReadOnly DictionaryHelps As New Dictionary(Of String, String)

        ''' <summary>
        ''' Fills the table with every tag-plus-value key and its text in one pass. Dictionary.Add
        ''' throws ArgumentException when a key already exists, so a key added twice stops the fill
        ''' at that point. New entries must therefore use a key that is not already present.
        ''' </summary>
        Private Shared Sub SetDictionaryHelp()
            ' Inside the With block each .Add call goes to DictionaryHelps. The prefix locals
            ' below are reassigned between groups, so an entry's final key and text depend on
            ' where it sits in this sequence.
            With DictionaryHelps
                ' Result codes are keyed as "ResultCode" plus the code text. For example,
                ' GetHelpText("ResultCode", "10001") builds "ResultCode10001" and returns "Amount
                ' too big".
                Dim strResultCode As String = "ResultCode"
                .Add(strResultCode & "0", "SUCCESS")
                ' Texts are stored exactly as written, whatever language or spacing they contain.
                ' AddCommentsToXml later places them unchanged inside an XML comment.
                .Add(strResultCode & "10000", "(Timeout) טיימאאוט ")
                .Add(strResultCode & "10001", "Amount too big")
                .Add(strResultCode & "10002", "Amount too small")
                .Add(strResultCode & "10003", "Incorrect/Different Terminal ID")
                .Add(strResultCode & "10004", "Error Getting token")
                .Add(strResultCode & "10005", "No last TRAN file")
                .Add(strResultCode & "10006", "Can't find requested TRAN file")


                ' The codes are not contiguous. A code with no entry here, such as 10010, builds a
                ' key that is not found, and GetHelpText returns an empty string, so no comment is
                ' added.
                .Add(strResultCode & "10015", "Switch batch is too old.")
                .Add(strResultCode & "10016", "Invalid Currency Code")
                .Add(strResultCode & "10017", "User pressed on Red key")
                .Add(strResultCode & "10018", "Invalid authorization code manpik")
                .Add(strResultCode & "10019", "No records to send from Switch TRAN file")
                .Add(strResultCode & "10020", "No paper in printer")
                .Add(strResultCode & "10021", "Switch TRAN file is empty")
                .Add(strResultCode & "10022", "Incorrect ECR number")
                .Add(strResultCode & "10023", "No STATIS file on Pinpad")
                .Add(strResultCode & "10024", "There are unsent transactions in the Switch TRAN")
                .Add(strResultCode & "10025", "Failure in sending Switch transactions")
                .Add(strResultCode & "10026", "Transaction-steps-listener is not working")
                .Add(strResultCode & "10027", "Invalid message code")
                .Add(strResultCode & "10028", "Can't continue a J2 transaction")
                .Add(strResultCode & "10029", "Invalid request Id")


                ' The codes run on from 10029 in the same "ResultCode" key space; the blank lines
                ' above do not separate them into a different group.
                .Add(strResultCode & "10030", "Failure when trying to delete Shva parameters")
                .Add(strResultCode & "10031", "Failure when trying to delete Shva blacklist")
                .Add(strResultCode & "10032", "Timeout event from Caspit DLL")
                .Add(strResultCode & "10033", "Shva communication failed")
                .Add(strResultCode & "10034", "Failure to call reports server")
                .Add(strResultCode & "10035", "Invalid method in XML")
                .Add(strResultCode & "10036", "Missing terminal Id tag in XML")
                .Add(strResultCode & "10037", "Failure calling certificates server")
                .Add(strResultCode & "10038", "Failure calling the Switch")
                .Add(strResultCode & "10039", "Invalid TRAN record number")
                .Add(strResultCode & "10040", "File cannot be retrieved")
                .Add(strResultCode & "10041", "Error connecting to Pinpad")
                .Add(strResultCode & "10042", "Missing request Id tag in XML")
                .Add(strResultCode & "10043", "The Caspit DLL cannot connect to the Windows CaspitPaymentService")
                .Add(strResultCode & "10044", "Transaction aborted by user/timeout.")
                .Add(strResultCode & "10045", "Timeout. You should check the status of the last transaction")
                .Add(strResultCode & "10046", "Missing timeout tag in XML")
                .Add(strResultCode & "10047", "Missing INT_IN tag in XML")
                .Add(strResultCode & "10048", "Unknown error. You should check other statuses.")
                .Add(strResultCode & "10049", "Transaciton not found")
                .Add(strResultCode & "10050", "Double transaction")
                .Add(strResultCode & "10051", "Batch number doesn't exist")
                .Add(strResultCode & "10052", "Invalid block number to resume")
                .Add(strResultCode & "10053", "תגובה ריקה. מסוף תשלום לא עונה - נא לבדוק חיבורים")
                .Add(strResultCode & "10054", "Invalid setup in Ashrait")
                .Add(strResultCode & "10055", "No Ping")
                .Add(strResultCode & "10056", "Unsupported generic command code")
                .Add(strResultCode & "10057", "Failure transmitting logs")
                .Add(strResultCode & "10058", "No connection to Shva")
                .Add(strResultCode & "10059", "Failure deleting logs")
                .Add(strResultCode & "10060", "Failure calling technician center")
                .Add(strResultCode & "10061", "Terminal reboot failed")
                .Add(strResultCode & "10062", "Starting TMS call failed")
                .Add(strResultCode & "10063", "Failure cleaning communication engine")
                .Add(strResultCode & "10064", "Failure setting date and time")
                .Add(strResultCode & "10065", "Transaction center call failed")
                .Add(strResultCode & "10066", "Transaction center toggle failed")
                ' 10099 is a catch-all text for this prefix, but it is returned only when the
                ' value is literally "10099"; other unknown codes still return an empty string.
                .Add(strResultCode & "10099", "Unknown error")
                ' Codes in the 105xx range cover a card not being presented in time or the user
                ' cancelling before the card is read.
                .Add(strResultCode & "10501", "Timeout while waiting for card")
                .Add(strResultCode & "10502", "Timeout while waiting for card after a filed attempt")
                .Add(strResultCode & "10503", "User cancel the transaction before presenting card")
                .Add(strResultCode & "10504", "User cancel the transaction after failed attempt of presenting card")
                .Add(strResultCode & "11000", "Pinpad cannot send out credit card details")
                .Add(strResultCode & "11001", "Invalid Card Swipe")
                .Add(strResultCode & "11002", "Commit asked before transaction")


                ' These shorter codes share the "ResultCode" prefix. Matching is by exact text, so
                ' "702" and "0702" are different keys, and a value sent with leading zeros will
                ' not match.
                .Add(strResultCode & "702", "Invalid Port")
                .Add(strResultCode & "1001", "Timeout or signature aborted by the user (user pressed on the Cancel button).")
                .Add(strResultCode & "1002", "No signature file in the Pinpad")
                .Add(strResultCode & "1005", "No signature file in the Pinpad")
                .Add(strResultCode & "1006", "RequestId doesn't match the signature file RequestId")
                .Add(strResultCode & "1007", "Delete failed")

                ' The 210xx codes describe failures while reading or converting signature data.
                ' They use the same prefix as the other result codes.
                .Add(strResultCode & "21001", "No Signature Block in the Pinpad")
                .Add(strResultCode & "21002", "Signature Block Empty")
                .Add(strResultCode & "21003", "No Vector Points in Vector Data")
                .Add(strResultCode & "21004", "Invalid Header of Vector Data")
                .Add(strResultCode & "21005", "Invalid Maximum X Resolution of Signature")
                .Add(strResultCode & "21006", "Invalid Maximum Y Resolution of Signature")
                .Add(strResultCode & "21007", "Invalid Number of Points in VectorData Header")
                .Add(strResultCode & "21008", "Invalid Point in VectorData")
                .Add(strResultCode & "21009", "Error Exception While Saving Jpeg File")
                .Add(strResultCode & "21010", "Error Exception While Saving Vector Sig File")

                ' From here on, most keys are written as literals. Each is a tag name with its
                ' expected value text appended, for example tag "ClearButton" with value "1" gives
                ' "ClearButton1".
                .Add("ClearButton0", "Don't display the clear button on the screen")
                .Add("ClearButton1", "Display the clear button on the screen")
                .Add("CancelButton0", "Don't display the Cancel button on the screen")
                .Add("CancelButton1", "Display the Cancel button on the screen")
                ' "none" and "default" are matched as literal lowercase value text, so
                ' GetHelpText("FullJpegFileName", "none") finds this entry, while "None" would
                ' not.
                .Add("FullJpegFileNamenone", "Not save Signature Image Jpeg File")
                .Add("FullSigFileNamenone", "Not save Signature BlockData vector ascii File")
                ' The stored text is a path template shown as help only. This class never opens or
                ' creates the path.
                .Add("FullJpegFileNamedefault", "C:\Users\USER_NAME\AppData\Roaming\CASPIT\CPS\Signature.jpg")
                .Add("FullSigFileNamedefault", "C:\Users\USER_NAME\AppData\Roaming\CASPIT\CPS\Signature.sig")
                ' Command
                .Add("MoreBlocks0", "There are no more blocks. This is the last block.")
                .Add("MoreBlocks1", "There are more blocks waiting in the Pinpad")
                ' Only block number 1 and block size 1024 are registered, so any other block
                ' number or size returns an empty string.
                .Add("BlockNumber1", "Should be the same 1 as in the request")
                .Add("BlockSize1024", "1024 is a number of characters in the BlockData")

                ' Response 
                Dim str As String = "Status"
                ' str now holds the "Status" prefix for the response status codes. For example,
                ' tag "Status" with value "1026" builds "Status1026", which maps to "Card
                ' expired".
                .Add(str & "0", "Successful/approved transaction")
                .Add(str & "1001", "Swipe/Insert/Present card")
                .Add(str & "1002", "Swipe/Present card")
                .Add(str & "1003", "Swipe/Insert card")
                .Add(str & "1004", "Insert card into card reader")
                .Add(str & "1005", "Insert/Present card")
                .Add(str & "1006", "Present card")
                .Add(str & "1007", "Please remove card")
                .Add(str & "1008", "Swipe again")
                .Add(str & "1009", "Use magnetic reader")
                .Add(str & "1010", "The terminal is not allowed to perform transactions in this card")
                .Add(str & "1011", "Please wait. Leave card.")
                .Add(str & "1012", "Card invalid")
                .Add(str & "1013", "Card not supported")
                .Add(str & "1014", "Old transactions. Call Shva")
                ' Wording such as "X days" is copied verbatim into the comment; nothing here
                ' substitutes a number.
                .Add(str & "1015", "Old black list. Call Shva. The TRAN file is older than X days (X can be defined by Shva).")
                .Add(str & "1016", "Card not allowed for this credit term")
                .Add(str & "1017", "No permission for this currency")
                .Add(str & "1018", "Invalid card number")
                .Add(str & "1019", "Card is not allowed in this terminal")
                .Add(str & "1020", "Card is not allowed for this Transaction type")
                .Add(str & "1021", "Card out of limit")
                .Add(str & "1022", "Club code out of limit")
                .Add(str & "1023", "Issuer doesn't exist")
                .Add(str & "1024", "Brand doesn't exist")
                .Add(str & "1025", "Invalid card license plate")
                .Add(str & "1026", "Card expired")
                .Add(str & "1027", "Please enter additional data")
                .Add(str & "1028", "Enter 3 digits from back of the card")
                .Add(str & "1029", "Enter 4 digits from back of the card")
                .Add(str & "1030", "Enter ID")
                .Add(str & "1031", "Invalid ID")
                .Add(str & "1032", "Invalid ID. Try again.")
                .Add(str & "1033", "Enter customer address")
                .Add(str & "1034", "Force or call")
                .Add(str & "1035", "Press F1 to authorize")
                .Add(str & "1036", "Call the credit company")
                .Add(str & "1037", "Approved. Remove card.")
                .Add(str & "1038", "Declined.")
                .Add(str & "1039", "Declined. Communication problem.")
                .Add(str & "1040", "Declined. Wrong CVV2 or ID")
                .Add(str & "1041", "Declined. Card doesn't belong to network")
                .Add(str & "1042", "Declined. Invalid cavv/ucaf")
                .Add(str & "1043", "Declined. Invalid address")
                .Add(str & "1044", "Stolen card")
                .Add(str & "1045", "Blocked card")
                .Add(str & "1046", "Forged card")
                .Add(str & "1047", "Declined. Invalid balance code")
                .Add(str & "1048", "Declined. Missing benefit")
                .Add(str & "1049", "Please wait. Leave card")
                .Add(str & "1050", "Approved. Remove card")
                .Add(str & "1051", "Please enter authorization number")
                .Add(str & "1052", "Invalid software version")
                .Add(str & "1053", "Invalid Transaction details")
                .Add(str & "1054", "Terminal was not setup")
                .Add(str & "1055", "Card not supported because of service code")
                .Add(str & "1056", "Acquirer doesn't exist")
                .Add(str & "1057", "Invalid parameters set")
                ' Code 1058 has no entry, so a status of 1058 produces no comment.
                .Add(str & "1059", "Declined, gift card")
                .Add(str & "1060", "Invalid benefit details")
                .Add(str & "1061", "No permission for transaction")
                .Add(str & "1062", "Please enter zip code")
                .Add(str & "1063", "Invalid identification")
                ' 2000 is the last "Status" entry; str is reassigned before the next group.
                .Add(str & "2000", "Applicative error")


                ' AshStatus 
                str = "Ash"
                ' str is "Ash" and each text starts with "Status", so the keys become "AshStatus0"
                ' onward. They share one key space with the literal "AshStatus…" keys below, and
                ' all are reached with the tag name "AshStatus".
                .Add(str & "Status0", "Approved")
                .Add(str & "Status1", "Blocked card")
                .Add(str & "Status2", "Stolen card")
                .Add(str & "Status3", "Call credit company")
                .Add(str & "Status4", "Declined")
                .Add(str & "Status5", "Forged card")
                .Add(str & "Status6", "Declined. Invalid cvv2/id")
                .Add(str & "Status7", "Declined. Invalid cavv/ucaf")
                .Add(str & "Status8", "Declined. Invalid AVS")
                .Add(str & "Status9", "Declined. Communication problem.")
                .Add(str & "Status10", "Partial approval")
                .Add(str & "Status11", "Declined. Missing benefit.")
                .Add(str & "Status12", "Card not allowed")
                .Add(str & "Status13", "Declined. Invalid balance code")
                .Add(str & "Status14", "Declined.")
                .Add(str & "Status15", "Declined. Card expired")
                .Add(str & "Status16", "Declined. Currency not permitted")
                .Add(str & "Status17", "Declined. Credit term not permitted")
                .Add(str & "Status26", "Declined. Invalid Id")
                ' Codes 41 and 42 complete the short AshStatus codes built from the "Ash" prefix;
                ' every later AshStatus key is written out in full.
                .Add(str & "Status41", "It is mandatory to go online because of ceiling-only for J2")
                .Add(str & "Status42", "It is mandatory to go online not only because of ceiling")
                ' STEP 1 
                Dim strMissing As String = " is missing"
                ' The key is "AshStatus51" and the text is "File vector 1" plus the suffix, which
                ' gives "File vector 1 is missing".
                .Add("AshStatus51", "File vector 1" & strMissing)
                .Add("AshStatus52", "File vector 4" & strMissing)
                .Add("AshStatus53", "File vector 6" & strMissing)
                .Add("AshStatus55", "File vector 11" & strMissing)
                .Add("AshStatus56", "File vector 12" & strMissing)
                .Add("AshStatus57", "File vector 15" & strMissing)
                .Add("AshStatus58", "File vector 18" & strMissing)
                .Add("AshStatus59", "File vector 31" & strMissing)
                .Add("AshStatus60", "File vector 34" & strMissing)
                .Add("AshStatus61", "File vector 41" & strMissing)
                .Add("AshStatus62", "File vector 44" & strMissing)
                .Add("AshStatus63", "File vector 64" & strMissing)
                .Add("AshStatus64", "File vector 80" & strMissing)
                .Add("AshStatus65", "File vector 81" & strMissing)
                .Add("AshStatus66", "File vector 82" & strMissing)
                .Add("AshStatus67", "File vector 83" & strMissing)
                .Add("AshStatus68", "File vector 90" & strMissing)
                .Add("AshStatus69", "File vector 91" & strMissing)
                .Add("AshStatus70", "File vector 92" & strMissing)
                .Add("AshStatus71", "File vector 93" & strMissing)
                ' The group now switches from vector files to parameter and ceiling files. It uses
                ' the same suffix and the same AshStatus key space.
                .Add("AshStatus73", "File PARAM 3_1" & strMissing)
                .Add("AshStatus74", "File PARAM 3_2" & strMissing)
                .Add("AshStatus75", "File PARAM 3_3" & strMissing)
                .Add("AshStatus76", "File PARAM 3_4" & strMissing)
                .Add("AshStatus77", "File PARAM 3_6_1" & strMissing)
                .Add("AshStatus78", "File PARAM 3_6_3" & strMissing)
                .Add("AshStatus79", "File PARAM 3_6_4" & strMissing)
                .Add("AshStatus80", "File PARAM 6_1" & strMissing)
                .Add("AshStatus81", "File PARAM 6_2" & strMissing)
                .Add("AshStatus82", "File PARAM 6_3" & strMissing)
                .Add("AshStatus83", "File CEIL 41" & strMissing)
                .Add("AshStatus84", "File CEIL 42" & strMissing)
                .Add("AshStatus85", "File CEIL 43" & strMissing)
                .Add("AshStatus86", "File CEIL 44" & strMissing)
                .Add("AshStatus87", "File DATA" & strMissing)
                .Add("AshStatus88", "File JENR" & strMissing)
                .Add("AshStatus89", "File Start" & strMissing)
                ' STEP 2 
                strMissing = "Entry is missing in vector "
                ' strMissing is now a prefix, so "AshStatus101" maps to "Entry is missing in
                ' vector 1". The status codes are not contiguous and do not follow the vector
                ' numbers.
                .Add("AshStatus101", strMissing & "1")
                .Add("AshStatus103", strMissing & "4")
                .Add("AshStatus104", strMissing & "6")
                .Add("AshStatus106", strMissing & "11")
                .Add("AshStatus107", strMissing & "12")
                .Add("AshStatus108", strMissing & "15")
                .Add("AshStatus110", strMissing & "18")
                .Add("AshStatus111", strMissing & "31")
                .Add("AshStatus112", strMissing & "34")
                .Add("AshStatus113", strMissing & "41")
                .Add("AshStatus114", strMissing & "44")
                .Add("AshStatus116", strMissing & "64")
                .Add("AshStatus117", strMissing & "81")
                .Add("AshStatus118", strMissing & "82")
                .Add("AshStatus119", strMissing & "83")
                .Add("AshStatus120", strMissing & "90")
                .Add("AshStatus121", strMissing & "91")
                .Add("AshStatus122", strMissing & "92")
                .Add("AshStatus123", strMissing & "93")
                ' STEP 3 
                strMissing = "Entry is missing in parameter file "
                ' The prefix is reassigned twice in this step, so 141–142, 143–145 and 146–149
                ' each get a different leading phrase.
                .Add("AshStatus141", strMissing & "3.2")
                .Add("AshStatus142", strMissing & "3.3")
                strMissing = "Entry is missing in club range file "
                .Add("AshStatus143", strMissing & "3.6.1")
                .Add("AshStatus144", strMissing & "3.6.3")
                .Add("AshStatus145", strMissing & "3.6.4")
                strMissing = "Entry is Missing in ceiling file for "
                ' The text is the ceiling-file prefix followed by the card group and section
                ' number, for example "...for IPL cards 4.1".
                .Add("AshStatus146", strMissing & "IPL cards 4.1")
                .Add("AshStatus147", strMissing & "Israeli cards which are not PL. Method 0 4.2")
                .Add("AshStatus148", strMissing & "Israeli cards which are not PL. Method 1 4.3")
                .Add("AshStatus149", strMissing & "Tourist cards 4.4")
                strMissing = "Entry is Missing in valid cards file"
                ' The text is the prefix and the issuer label joined with nothing between them,
                ' exactly as written.
                .Add("AshStatus150", strMissing & "Isracard")
                .Add("AshStatus151", strMissing & "Cal")
                .Add("AshStatus152", strMissing & "Future issuer")
                ' STEP 4 
                strMissing = "Error in vector "
                ' "Error in vector " prefixes codes 182–190. It is replaced by "Invalid data in "
                ' for 191–193.
                .Add("AshStatus182", strMissing & "4")
                .Add("AshStatus183", strMissing & "6/12")
                .Add("AshStatus186", strMissing & "18")
                .Add("AshStatus187", strMissing & "34")
                .Add("AshStatus188", strMissing & "64")
                .Add("AshStatus190", strMissing & "90")
                strMissing = "Invalid data in "
                .Add("AshStatus191", strMissing & "issuer permissions vector")
                .Add("AshStatus192", strMissing & "parameters set")
                .Add("AshStatus193", strMissing & "terminal parameters file")
                ' STEP 5 
                strMissing = "No permission for "
                ' "No permission for " is set once here and is still in effect for the STEP 6
                ' group and for code 381, because strMissing is not reassigned until after those
                ' entries.
                .Add("AshStatus300", strMissing & "Transaction type")
                .Add("AshStatus301", strMissing & "Currency")
                .Add("AshStatus303", strMissing & "Card not present transaction")
                .Add("AshStatus304", strMissing & "Credit")
                .Add("AshStatus308", strMissing & "Index")
                .Add("AshStatus309", strMissing & "recurring payment")
                .Add("AshStatus310", strMissing & "authorized transaction")
                .Add("AshStatus311", strMissing & "service code 587")
                .Add("AshStatus312", strMissing & "delayed credit")
                .Add("AshStatus313", strMissing & "benefits")
                .Add("AshStatus314", strMissing & "sales")
                .Add("AshStatus315", strMissing & "specific sale code")
                .Add("AshStatus316", strMissing & "charge transaction")
                .Add("AshStatus317", strMissing & "to charge/discharge with that currency")
                .Add("AshStatus318", strMissing & "that currency with that credit term")
                .Add("AshStatus319", strMissing & "tip")
                ' STEP 6 
                .Add("AshStatus341", strMissing & "transaction")
                .Add("AshStatus342", strMissing & "currency")
                .Add("AshStatus343", strMissing & "card not present transaction")
                .Add("AshStatus344", strMissing & "credit")
                .Add("AshStatus348", strMissing & "must authorized transaction")
                .Add("AshStatus349", strMissing & "pre authorization")
                .Add("AshStatus350", strMissing & "benefits")
                .Add("AshStatus351", strMissing & "delayed credit")
                .Add("AshStatus352", strMissing & "charge transaction")
                .Add("AshStatus353", strMissing & "charge/discharge with that credit term")
                .Add("AshStatus354", strMissing & "that currency with that credit term")

                ' Code 381 is the last entry built with strMissing; the literal "AshStatus" prefix
                ' takes over on the next line.
                .Add("AshStatus381", strMissing & "contactless above this amount")
                ' From here on, str holds the full "AshStatus" prefix, so each entry only adds the
                ' code text.
                str = "AshStatus"
                .Add(str & "382", "Only self service Transaction can be done in a self service terminal")
                .Add(str & "384", "Missing rav-sapak/mutav number")
                .Add(str & "385", "Missing ECI")
                .Add(str & "401", "Number of installments is above the maximum")
                .Add(str & "402", "Number of installments is below the minimum")
                .Add(str & "403", "The Amount is below the minimum amount")
                .Add(str & "404", "Missing number of installments")
                .Add(str & "405", "Missing first installment Amount or other installments amount")
                .Add(str & "406", "The total number of Transaction doesn't match the installments details")
                ' Texts that mention lengths or ranges, such as the 37 characters here, are help
                ' wording only; nothing in this class checks them.
                .Add(str & "408", "Track2 is shorter than 37 characters")
                .Add(str & "410", "Decline because of dcode")
                .Add(str & "414", "Invalid date in recurring transaction")
                .Add(str & "415", "Invalid data")
                .Add(str & "416", "Expiration date format is invalid")
                .Add(str & "417", "Invalid terminal id")
                .Add(str & "418", "Missing essential parameters")
                .Add(str & "419", "Invalid clientInputPan")
                .Add(str & "420", "Invalid card number")
                .Add(str & "421", "Invalid data")
                .Add(str & "422", "Error building ISO message")
                .Add(str & "424", "Field is not numeric")
                .Add(str & "425", "Double record")
                .Add(str & "426", "Amount was incremented after performing payment application logic")
                .Add(str & "428", "Missing service code in card")
                .Add(str & "429", "Card expired according to valid cards file")
                .Add(str & "431", "General error")
                .Add(str & "432", "MSR is not allowed")
                .Add(str & "433", "Must use Pinpad")
                .Add(str & "434", "Pinpad is not allowed")
                .Add(str & "435", "The Device is not configured for Magnetic Contactless")
                .Add(str & "436", "The Device is not configured for EMV Contactless")
                .Add(str & "439", "Credit term is not allowed for that Transaction type")
                .Add(str & "440", "Tourist card is not allowed for this credit term")
                ' The dash inside this text is stored and returned as it is.
                .Add(str & "441", "No permission for Transaction type – Card exists in vector 80")
                .Add(str & "442", "Can't perform Stand-in")
                .Add(str & "443", "Can't void Transaction – Card doesn't exist in TRAN file")
                .Add(str & "445", "Immediate card can be used only with credit term immediate")
                .Add(str & "447", "Invalid card number")
                .Add(str & "448", "Must enter AVS")
                .Add(str & "449", "Must enter ZIP")
                ' The "1 – 12" range is part of the help text only; this class does not validate
                ' sale codes.
                .Add(str & "450", "Sale code out of range. Must be between 1 – 12")
                .Add(str & "451", "Error while building Transaction record")
                .Add(str & "452", "Must enter payment method code")
                .Add(str & "453", "It is not possible to void a discharge transaction")
                .Add(str & "455", "Cannot force Transaction when authorization is needed")
                .Add(str & "456", "Card is insideTRAN file with response code Confiscate card")
                .Add(str & "457", "Immediate card – Only debit/refund and void are possible")
                .Add(str & "458", "Club code out of range")
                .Add(str & "472", "Must enter cash Amount in a cashback transaction")
                .Add(str & "473", "In a cashback transaction, the cash Amount must be lower than Transaction amount")
                .Add(str & "474", "Must use J5 for initializing a recurring transaction")
                .Add(str & "475", "Must input number of installments or total Amount for recurring transaction")
                .Add(str & "476", "Current installment in recurring Transaction must have field current installment number")
                .Add(str & "477", "Current installment in recurring Transaction must have id number of the initializiation transaction")
                .Add(str & "478", "Current installment in recurring Transaction must have authorization number of initialization transaction")
                .Add(str & "479", "Current installment in recurring Transaction must have date and time of initialization transaction")
                .Add(str & "480", "Missing field original authorization")
                .Add(str & "481", "Missing field number of units when Transaction is done without currency")
                .Add(str & "482", "A giftcard can be used with the following Transaction types: regular, refund, discharge, topup and balance")
                .Add(str & "483", "Must enter card license plate number when doing Transaction in a petrol terminal")
                .Add(str & "484", "Invalid license plate number")
                .Add(str & "485", "Invalid license plate number")
                .Add(str & "486", "Must enter speedometer")
                .Add(str & "487", "You can perform an obligo update only in a two-phase petrol terminal")
                .Add(str & "489", "Only regular debit is allowed with petrol card")
                .Add(str & "490", "Petrol cards can be used only with petrol terminals")
                .Add(str & "491", "A Transaction with conversion must include the following fields")
                .Add(str & "492", "No covfersion on NIS/Dollar transaction")
                .Add(str & "493", "Must include one of the following fields: discount amount, number of units or discount percentage")
                .Add(str & "494", "Incorrect/Different Terminal ID")
                .Add(str & "495", "Fallback is not allowed")
                .Add(str & "496", "Cannot link credit-term which is different than Credit with installments")
                .Add(str & "497", "Cannot link to dollar/index in a currency which is different than Nis")
                .Add(str & "498", "Local Isracard card. The separator must be in position 18")
                ' The 500-range codes describe request and response mismatches and missing
                ' response fields.
                .Add(str & "500", "Transaction aborted by user")
                .Add(str & "504", "Pan entry mode and card number are incompatible")
                .Add(str & "505", "Invalid Transaction type")
                .Add(str & "506", "Invalid ECI")
                .Add(str & "507", "Transaction Amount is bigger than authorized amount")
                .Add(str & "512", "You can't use void authorization number with this transaction")
                .Add(str & "551", "Response message is incompatible with request message")
                .Add(str & "552", "Error in field 55")
                .Add(str & "553", "Error from Tandem")
                .Add(str & "554", "Response is missing field mmc 18")
                .Add(str & "555", "Response is missing field response code 25")
                .Add(str & "556", "Response is missing field rrn 37")
                .Add(str & "557", "Response is missing field comp retailer num 42")
                .Add(str & "558", "Response is missing field auth code 43")
                .Add(str & "559", "Response is missing field f39 response 39")
                .Add(str & "560", "Response is missing field authorization no 38")
                .Add(str & "561", "Response is missing field additional data 48.solek auth no")
                .Add(str & "562", "Missing one of these fields: conversion rate 09, conversion Amount 08, conversion currency 51")
                .Add(str & "563", "Field value is incompatible with field auth code 43")
                .Add(str & "564", "Response is missing field additional amounts54.cashback amount")
                .Add(str & "565", "Incompatibility between fields 25 and 43")
                .Add(str & "566", "Field 90 and 119 must return in a two-phases petrol terminal")
                .Add(str & "567", "Fields 25,127 are invalid in a two-phases petrol terminal")
                ' A negative code is matched on its text, sign included: tag "AshStatus" with
                ' value "-98" builds "AshStatus-98".
                .Add(str & "-98", "ERROR IN NEG FILE")
                .Add(str & "-99", "General error")
                ' The 7xx codes describe device-level errors. They share the "AshStatus" prefix
                ' with the numeric codes above.
                .Add(str & "700", "Transaction rejected by Pinpad")
                .Add(str & "701", "Error in Pinpad")
                .Add(str & "702", "Invalid COM port")
                .Add(str & "703", "Transaction failed")
                .Add(str & "704", "Transaction cancelled")
                .Add(str & "705", "Transaction aborted by user/timeout.")
                .Add(str & "706", "Wait time is too long")
                .Add(str & "707", "Cardholder removed his card before Transaction end")
                .Add(str & "708", "User Retries Exceeded")
                .Add(str & "709", "PINPad Timeout")
                .Add(str & "710", "Communication error with Pinpad")
                .Add(str & "711", "MessageError")
                .Add(str & "712", "NotInitialized")
                .Add(str & "713", "CardReaderError")
                .Add(str & "714", "ReaderTimeout")
                .Add(str & "715", "ReaderCommsError")
                .Add(str & "716", "ReaderMessageError")
                .Add(str & "717", "HostMessageError")
                .Add(str & "718", "HostConfigError")
                .Add(str & "719", "HostKeyError")
                .Add(str & "720", "HostConnectError")
                .Add(str & "721", "HostTransmitError")
                .Add(str & "722", "HostReceiveError")
                .Add(str & "723", "HostTimeout")
                .Add(str & "724", "PINVerificationNotSupportedByCard")
                .Add(str & "725", "PINVerificationFailed")
                .Add(str & "726", "Error parsing Config.ini file")
                ' This text begins with a space, and it is kept inside the generated comment.
                .Add(str & "730", " authorized Transaction in contrary to payment application decision")
                .Add(str & "731", "Card was not inserted")
                'Command
                str = "Command"
                .Add(str & "201", "Performing Signature")
                .Add(str & "202", "Convert vector signature and show Image block by block after Performing Signature.")
                .Add(str & "203", "Delete Signature Block(s)")
                .Add(str & "204", "Convert vector signature in to one response BlockData without size limit after Performing Signature.")
                .Add(str & "205", "Performing Signature and Convert vector signature in to one response BlockData without size limit.")
                ' Common Response
                str = "PanEntryMode"
                ' "0" and "00" are separate keys because lookup compares text, not numbers. A
                ' value of "000" would find neither.
                .Add(str & "0", "PiPad/Magnetic Card")
                .Add(str & "00", "Magnetic Card")
                .Add(str & "4", "Contactless MSR")
                .Add(str & "5", "Contactless EMV")
                .Add(str & "05", "Contactless EMV")
                .Add(str & "6", "Mobile Contactless MSR")
                .Add(str & "7", "Mobile Contactless EMV")
                .Add(str & "10", "Mobile Number")
                .Add(str & "40", "EMV Contact")
                .Add(str & "50", "Card not Present (Phone)")
                .Add(str & "51", "Signature")
                .Add(str & "52", "Internet")
                .Add(str & "80", "Fallback")
                .Add(str & "81", "Empty Candidate List")

                ' The currency keys use ISO 4217 numeric codes: 376, 840 and 978 for the
                ' currencies in their texts.
                .Add("Currency376", "NIS (Israeli New Shekel)")
                .Add("Currency840", "USD ($ Dollar)")
                .Add("Currency978", "EUR (€ Euro)")
                ' This key has no value suffix. It matches only when the trimmed value is empty or
                ' at least 9 characters long. A 10-character terminal value gives the key
                ' "TerminalId", while a 7-character value is appended and matches nothing.
                .Add("TerminalId", "Terminal ID")
                ' Both the padded and unpadded forms of station number 1 are registered so that
                ' either text finds the same description.
                .Add("TermNo001", "Station number 1 (Not multiple pinpads).")
                .Add("TermNo1", "Station number 1 (Not multiple pinpads).")
                ' Key "Solek" plus a one-digit code; only codes 1 to 3 have entries.
                .Add("Solek1", "ישראכרט (Isracard)")
                .Add("Solek2", "כ.א.ל (CAL)")
                .Add("Solek3", "לאומיקארד (Leumicard)")

                str = "CardType"
                ' Card types are registered both zero-padded and unpadded where both forms occur,
                ' for example "CardType03" and "CardType3". Codes such as 70, 73, 74 and 99 exist
                ' only in their two-digit form.
                .Add(str & "00", "Default")
                .Add(str & "0", "Default")
                .Add(str & "01", "Immediate")
                .Add(str & "1", "Immediate")
                .Add(str & "70", "Club")
                .Add(str & "03", "Petrol")
                .Add(str & "3", "Petrol")
                .Add(str & "04", "Dual card")
                .Add(str & "4", "Dual card")
                .Add(str & "73", "Petrol club")
                .Add(str & "74", "Dual club")
                .Add(str & "06", "Chrageable")
                .Add(str & "6", "Chrageable")
                .Add(str & "08", "Petrol")
                .Add(str & "8", "Petrol")
                .Add(str & "99", "Tourist Card")
                .Add(str & "041", "Not defined yet")
                .Add(str & "41", "Not defined yet")
                ' Tag "Mti" with values 100, 400 or 420; other message types return an empty
                ' string.
                .Add("Mti100", "Regular Transation")
                .Add("Mti400", "Void Transaction")
                .Add("Mti420", "Void Pre authorized Transaction (void J5)")

                str = "TranType"
                ' As with card types, both "01" and "1" forms are registered for the single-digit
                ' transaction types, while 11, 30, 53, 55 and 99 have one form only.
                .Add(str & "01", "Debit (Regular)")
                .Add(str & "1", "Debit (Regular)")
                .Add(str & "02", "Discharge")
                .Add(str & "2", "Discharge")
                .Add(str & "03", "Forced")
                .Add(str & "3", "Forced")
                .Add(str & "06", "Cashback")
                .Add(str & "6", "Cashback")
                .Add(str & "07", "Cash")
                .Add(str & "7", "Cash")
                .Add(str & "11", "Recurring")
                .Add(str & "30", "Check balance")
                .Add(str & "53", "Refund")
                .Add(str & "55", "Topup (charge)")
                .Add(str & "99", "Get info")

                str = "Response"
                ' The key is the full tag name plus the value: tag "ResponseCvv2" with value "1"
                ' builds "ResponseCvv21", which maps to "Valid".
                .Add(str & "Id0", "Not entered")
                .Add(str & "Id1", "Valid")
                .Add(str & "Id2", "Invalid")
                .Add(str & "Id3", "Not Checked")
                .Add(str & "Cvv20", "Not entered")
                .Add(str & "Cvv21", "Valid")
                .Add(str & "Cvv22", "Invalid")
                .Add(str & "Cvv23", "Not checked")
                .Add(str & "Avs0", "Not entered")
                .Add(str & "Avs1", "Valid")
                .Add(str & "Avs2", "Invalid")
                .Add(str & "Avs3", "Not checked")

                str = "AuthCode"
                ' The tag names here are "AuthCodeManpik" and "AuthCodeSolek", each followed by a
                ' one-digit value from 0 to 7.
                .Add(str & "Manpik0", "Transaction without authorization number")
                .Add(str & "Manpik1", "Authorized by issuer")
                .Add(str & "Manpik2", "Declined by issuer")
                .Add(str & "Manpik3", "Authorized by Shva")
                .Add(str & "Manpik4", "Declined by Shva")
                .Add(str & "Manpik5", "Authorized by voice")
                .Add(str & "Manpik6", "Declined by voice")
                .Add(str & "Manpik7", "Authorized Off line by chip")
                .Add(str & "Solek0", "Transaction has no authorization number from acquirer")
                .Add(str & "Solek1", "Authorized by acquirer")
                .Add(str & "Solek2", "Declined by acquirer")
                .Add(str & "Solek3", "Authorized by Shva")
                .Add(str & "Solek4", "Declined by Shva")
                .Add(str & "Solek5", "Authorized by voice")
                .Add(str & "Solek6", "Declined by voice")
                .Add(str & "Solek7", "Atuhorized by acquirer for pre authorization")

                ' These tag-only keys match when the value is empty or at least 9 characters. For
                ' example, a 16-character value under tag "Pan" looks up "Pan" alone.
                .Add("Pan", "Same value as it came in the J2 transaction")
                .Add("CardName", "Card Name")
                .Add("CardHash", "Hash result on the card number (the PAN). MD5.")
                .Add("Retailer", "The long terminal ID")
                .Add("ComRetailerNum", "Business number")

                ' The text describes the expected layout of the value; nothing here checks that
                ' layout.
                .Add("Uid", "YYMMDDHHMMSS_TTTTTTT_RRR_C (TimeStamp_TerminalId_ECR_Checksum")

                .Add("appVersion", "Application version of the Ashrait EMV")
                .Add("AID", "Chip Application Id")
                .Add("TVR", "Terminal Verification results")
                .Add("TelNoCom", "Phone number of the acquirer")

                .Add("Xfield", "Transaction Query")
                ' A request ID in the described 14-character form is at least 9 characters, so the
                ' lookup uses "RequestId" alone.
                .Add("RequestId", "Request ID (yyyyMMddHHmmss)")

                ' str is reused here as shared text rather than as a prefix. Every
                ' communication-status tag gets the same text for 0, 1 and 9.
                str = "Connection Error"
                .Add("TMSCommStatus0", str)
                .Add("FTPServerStatus0", str)
                .Add("ShvaCommStatus0", str)
                .Add("CaspitCommStatus0", str)
                .Add("CertServerStatus0", str)
                .Add("SwitchCommStatus0", str)
                .Add("ReportServerStatus0", str)
                str = "Connection OK"
                .Add("TMSCommStatus1", str)
                .Add("FTPServerStatus1", str)
                .Add("ShvaCommStatus1", str)
                .Add("CaspitCommStatus1", str)
                .Add("CertServerStatus1", str)
                .Add("SwitchCommStatus1", str)
                .Add("ReportServerStatus1", str)
                str = "9 used for Not Checked Status"
                .Add("TMSCommStatus9", str)
                .Add("FTPServerStatus9", str)
                .Add("ShvaCommStatus9", str)
                .Add("CaspitCommStatus9", str)
                .Add("CertServerStatus9", str)
                .Add("SwitchCommStatus9", str)
                .Add("ReportServerStatus9", str)

                ' "0" and "00" are both registered because the two texts build different keys.
                .Add("FileNo0", "Using 0 to get the Transaction in the current file")
                .Add("FileNo00", "Using 00 to get the Transaction in the current file")
                .Add("FileNo1", "The file number 1 of the transactions batch")
                ' Locale values are appended as text, so tag "SlipLang" with value "en_US" builds
                ' "SlipLangen_US".
                .Add("SlipLangen_US", "English language of the slip")
                .Add("SlipLangiw_IL", "Hebrew language of the slip")
                .Add("Languageen_US", "English")
                .Add("Languageiw_IL", "Hebrew")

                ' "-1" keeps its sign in the key. Code 777 has entries under both the "Status" and
                ' "AshStatus" tags, with the same advice text.
                .Add("ResultCode-1", "Check CaspitPaymentService status; Terminal connection; Terminal ID; Port No.")
                .Add("Status777", "Check CaspitPaymentService status; Terminal connection; Terminal ID; Port No.")
                .Add("AshStatus777", "Check CaspitPaymentService status; Terminal connection; Terminal ID; Port No.")
                ' These are tag-only keys, so they match only on an empty value or a value of 9 or
                ' more characters.
                .Add("SmartRetailVersion", "Software version of SmartRetail app")
                .Add("AshraitEMVVersion", "Software version of Ashrait EMV")

                ' "000" is matched as three zero characters; "0" or "00" would not find this
                ' entry.
                .Add("CurrentRecord000", "Using 000 to tell the Pinpad that we want to start getting the TRAN file.")
                .Add("RecordFrom1", "This is a first record in the response are starting from")
                .Add("RecordTo1", "The record in the response is ending in the same record number 1")
                ' The text lists the meanings of the value, but the key is the tag alone, so it is
                ' found only when the value is empty or at least 9 characters.
                .Add("ExtraInfo", "LifeStyleCheck: 0–Undetermined; 1–LifeStyle Single; 2–LifeStyle Multi")

                str = "SubCommand"
                ' str becomes the "SubCommand" prefix for codes 1 to 5. The on/off flags that
                ' follow are literal keys with 0 or 1 appended.
                .Add(str & "1", "Call Switch to get Parameters")
                .Add(str & "2", "Call Caspit Technician Server to get Parameters")
                .Add(str & "3", "Send Logs to FTP. Upload the Logs")
                .Add(str & "4", "Call Certificates Server to obtain a new Certificate")
                .Add(str & "5", "Call Reports Server")
                .Add("EnableIdleSwipe0", "Idle swipe is disabled")
                .Add("EnableIdleSwipe1", "Idle swipe is enabled")
                .Add("EnableSmartSwipe0", "Smart swipe is disabled")
                .Add("EnableSmartSwipe1", "Smart swipe is enabled")
                .Add("BlockDoubleTrans0", "Block double Transaction is disabled")
                .Add("BlockDoubleTrans1", "Block double Transaction is enabled")
                .Add("BlockAutoSwitchBatchDelete0", "Switch batch will be deleted automatically on midnight")
                .Add("BlockAutoSwitchBatchDelete1", "Switch batch will not be deleted automatically")
                .Add("PinpadLock0", "Pinpad is not locked")
                .Add("PinpadLock1", "Pinpad is locked")
                .Add("SkipDoubleTranCheck0", "No override Pinpad configured block double transactions.")
                .Add("SkipDoubleTranCheck1", "Not check for double transactions, even if is configured to check it.")
                .Add("EnableTranSteps0", "Transaction steps are disabled")
                .Add("EnableTranSteps1", "Transaction steps are enabled")
                ' Both the "Tran" and "Trans" spellings are registered, each with the same texts,
                ' so either tag name gets a comment.
                .Add("MustTranSteps0", "Pinpad will continue Transaction while Listener not working")
                .Add("MustTranSteps1", "Pinpad will stop Transaction while Listener not working")
                .Add("MustTransSteps0", "Pinpad will continue Transaction while Listener not working")
                .Add("MustTransSteps1", "Pinpad will stop Transaction while Listener not working")
                .Add("EnableTransSteps0", "Transaction steps are disabled")
                .Add("EnableTransSteps1", "Transaction steps are enabled")
                ' These are tag-only keys. An address value of 9 or more characters looks up the
                ' tag alone, while a shorter value is appended and finds nothing.
                .Add("TranStepsAddress", "The IP address and the port number of the listener for the transaction steps")
                .Add("TransStepsAddress", "The IP address and the port number of the listener for the transaction steps")
                ' Both "PAN" and "Pan" forms are needed because the dictionary compares keys
                ' case-sensitively.
                .Add("EnableFullPAN0", "Full PAN is disabled")
                .Add("EnableFullPAN1", "Full PAN is enabled")
                .Add("EnableFullPan0", "Full PAN is disabled")
                .Add("EnableFullPan1", "Full PAN is enabled")

                ' Plain 0/1 flags: the value "0" or "1" is appended to the tag name.
                .Add("AccessControl0", "Access control is disabled")
                .Add("AccessControl1", "Access control is enabled")

                .Add("CardInside0", "No card inside")
                .Add("CardInside1", "Card inside contact reader")
                ' AddCommentsToXml returns early for any XML containing <BlockData>, so this entry
                ' is reached only by calling GetHelpText directly.
                .Add("BlockData", "The vector data of the signature")

                str = "StepCode"
                ' Step codes are registered as four-digit, zero-padded text, so a value of "10"
                ' does not match "StepCode0010". The order of insertion does not affect lookup, so
                ' 0220 can follow 0260.
                .Add(str & "0010", "Transaction request has arrived to Ashrait EMV application")
                .Add(str & "0020", "Cardholder is required to present his card. Abort is possible in this step")
                .Add(str & "0030", "The cardholder swiped the card in the magnetic card reader")
                .Add(str & "0031", "The cardholder swiped a magnetic card but he must use the chip")
                .Add(str & "0040", "The cardholder inserted the card into the smart card reader")
                .Add(str & "0050", "The cardholder tapped the card on the contactless reader")
                .Add(str & "0060", "The cardholder tapped his mobile phone on the contactless reader")
                .Add(str & "0070", "The cardholder is required to enter the PIN (secret code)")
                .Add(str & "0071", "The cardholder is required to enter the PIN (secret code) another time (the previous PIN was wrong)")
                .Add(str & "0072", "The cardholder is required to enter the PIN (secret code) another time. But Watch out! This is the last try")
                .Add(str & "0073", "The cardholder is required to enter the PIN (secret code). This is the first try but it is also the last try!. A wrong PIN will cause his credit card to be blocked.")
                .Add(str & "0074", "The cardholder entered a PIN digit (don't worry, there is no way to know which digit was pressed)")
                .Add(str & "0075", "The cardholder used the backspace to erase one digit of the PIN")
                .Add(str & "0076", "The cardholder pressed on the green button to confirm the PIN.  That doesn't mean that the PIN is correct or incorrect.")
                .Add(str & "0077", "The cardholder pressed on the red button to abort the PIN entry. The Transaction cannot be completed.")
                .Add(str & "0078", "The PIN the cardholder entered was found to be correct")
                .Add(str & "0079", "The PIN the cardholder entered was found to be incorrect")
                .Add(str & "0085", "The cardholder removed his card in the middle of PIN entry. The Transaction cannot be completed.")
                .Add(str & "0086", "The Pinpad is waiting for card removal")
                .Add(str & "0087", "The cardholder needs to input something using the Pinpad keys")
                .Add(str & "0100", "The cardholder is required to enter his ID number")
                .Add(str & "0110", "The cardholder is required to enter the card CVV")
                .Add(str & "0120", "The cardholder is required to enter the card number. ")
                .Add(str & "0130", "The cardholder is required to enter the expiration date.")
                ' The 02xx and 03xx steps cover writing the transaction batch and communicating
                ' with the authorization host.
                .Add(str & "0200", "The Pinpad is going to write the Transaction into the Transaction batch (the TRAN file)")
                .Add(str & "0210", "The Pinpad has finished writing the Transaction into the Transaction batch (the TRAN file)")
                .Add(str & "0250", "The Pinpad is calling Shva to get authorization for the transaction")
                .Add(str & "0260", "Shva communication has ended")
                .Add(str & "0220", "Ashrait EMV is checking the permissions of the card")
                .Add(str & "0300", "Ashrait EMV is starting the full communication to Shva")
                .Add(str & "0310", "While Ashrait EMV is doing the full communication to Shva")
                .Add(str & "0320", "While Ashrait EMV is doing the full communication to Shva")
                .Add(str & "0330", "While Ashrait EMV is doing the full communication to Shva")
                .Add(str & "0340", "Whie Ashrait EMV is doing the full communication to Shva")
                .Add(str & "0350", "End of full communication to Shva")
                .Add(str & "0400", "This step is for the Swipe Command. The cardholder must swipe his card.")
                ' The 05xx steps are end states of a contact transaction, each telling the
                ' cardholder to remove the card.
                .Add(str & "0500", "The contact Transaction has been approved. The cardholder must remove his card")
                .Add(str & "0505", "The contact Transaction has been declined. The cardholder must remove his card.")
                .Add(str & "0510", "There is a processing error in the contact transaction. The cardholder must remove his card.")
                .Add(str & "0515", "The contact Transaction was aborted. The cardholder must remove his card.")
                .Add(str & "0520", "The contact Transaction failed because of invalid card. The cardholder must remove his card.")
                .Add(str & "0525", "The cardholder removed his card")
                .Add(str & "0530", "The contact Transaction failed because the card AID is blocked. The cardholder must remove his card.")
                .Add(str & "0535", "The contact Transaction failed because the cardholder cancelled the PIN entry. The cardholder must remove his card.")
                .Add(str & "0540", "The contact Transaction failed because the card is blocked. The cardholder must remove his card.")
                .Add(str & "0545", "The contact Transaction failed because there is no matching AID. The cardholder must remove his card.")

                ' The 06xx steps cover contactless retries; 9000 marks the end of the transaction.
                .Add(str & "0600", "USER SHOULD TRY TAPPING AGAIN")
                .Add(str & "0605", "USER TAPPED TOO MANY CARDS TRY AGAIN")
                .Add(str & "9000", "END OF TRANSACTION")

                ' "No" and "Yes" are literal value texts and are matched case-sensitively.
                .Add("Base64No", "BlockData is not encoded")
                .Add("Base64Yes", "BlockData is encoded by Base64")
                ' Only the value "1" has an entry for GetToken; other values return an empty
                ' string.
                .Add("GetToken1", "Token request at the end of the standard J2")

            End With
        End Sub
        ''' <summary>
        ''' Returns the help text for a tag and its value, or an empty string when there is none. It
        ''' fills the shared table on first use and builds the key from the trimmed tag name and,
        ''' when the trimmed value is shorter than 9 characters, the value appended to it. Both
        ''' arguments must not be Nothing, because Trim is called on each.
        ''' </summary>
        Shared Function GetHelpText(ByVal name As String, ByVal value As String) As String
            ' The table is filled only while it is still empty. After the first fill, a non-zero
            ' Count is the only sign that it is ready, so the table is filled once per process.
            If DictionaryHelps.Count = 0 Then
                SetDictionaryHelp()
            End If
            ' Trimming both parts means surrounding blanks in the XML text do not change the key.
            Dim strName As String = name.Trim()
            value = value.Trim()
            ' Short values take part in the key and long values are ignored. ("Currency", "376")
            ' gives "Currency376"; a 14-character request ID gives "RequestId" alone; an empty
            ' value gives the tag name alone. A value of exactly 9 characters is already ignored,
            ' and one of 8 characters is appended.
            If value.Length < 9 Then
                strName &= value
            End If
            ' An empty string is the "no help" result. AddCommentsToXml relies on it to decide
            ' whether to add a comment.
            If Not DictionaryHelps.ContainsKey(strName) Then
                Return ""
            Else
                Return DictionaryHelps(strName)
            End If
        End Function

        ''' <summary>
        ''' Inserts an XML comment with help text after each one-line element whose tag and value
        ''' have an entry, and returns the rebuilt string. It relies on element boundaries being
        ''' written as "&gt;" followed by CRLF and "&lt;" once spaces are removed. Input containing
        ''' a Record or BlockData element is returned with only its tabs removed.
        ''' </summary>
        Shared Function AddCommentsToXml(ByVal outputObjXml As String) As String
            ' Tabs are removed first so that indentation does not sit between ">" CRLF and "<" and
            ' hide the boundaries that the later replace looks for.
            Dim xmlString As String = outputObjXml.Replace(vbTab, "")
            ' Output that holds records or signature block data is not annotated. It comes back
            ' tab-free but otherwise unchanged.
            If Not xmlString.Contains("<Record>") AndAlso Not xmlString.Contains("<BlockData>") Then
                ' These steps shrink runs of spaces and strip spaces beside tags. This also drops
                ' leading and trailing spaces from element text, so values reach GetHelpText without
                ' surrounding blanks.
                xmlString = UtilsL.ReplaceAll(xmlString, "  ", " ")
                xmlString = UtilsL.ReplaceAll(xmlString, "> ", ">")
                xmlString = UtilsL.ReplaceAll(xmlString, " <", "<")
                ' Each ">" CRLF "<" boundary becomes a single line feed, which removes the two
                ' angle brackets around it. For example, "<Response>" CRLF
                ' "<ResultCode>0</ResultCode>" becomes "<Response" LF "ResultCode>0</ResultCode>".
                xmlString = UtilsL.ReplaceAll(xmlString, ">" & vbCrLf & "<", vbLf)
                ' After the split, each piece is missing the brackets taken at its boundaries. For
                ' example, the pieces are "<Response", "ResultCode>0</ResultCode" and
                ' "/Response>", so whatever is appended after a piece has to put those brackets
                ' back.
                Dim lines As String() = xmlString.Split(New Char() {ControlChars.Lf})
                ' The string is rebuilt from the pieces, each followed by the text that restores
                ' its boundary.
                xmlString = ""
                For Each line As String In lines
                    ' The piece itself is always copied first. Only what is appended after it
                    ' changes depending on the tag.
                    xmlString &= line
                    ' Pieces naming container elements are copied with nothing appended, so a
                    ' closing piece such as "/Response>", which still has its own ">", gets no
                    ' extra bracket. "RecordsPerRequest>" contains "Request>", so the OrElse puts
                    ' that simple element back into the annotated path.
                    If Not (line.Contains("EMV_Output>") OrElse line.Contains("Request>") OrElse line.Contains("RedButton>") OrElse line.Contains("Response>")) OrElse line.Contains("RecordsPerRequest>") Then
                        Dim comment As String = ""
                        ' Replacing ">" with "<" lets one split on "<" separate the tag name, the
                        ' text and the closing tag.
                        Dim line0 As String = line.Replace(">", "<")
                        Dim fields As String() = line0.Split(New Char() {"<"c})
                        ' Only a piece of the form tag, text, closing tag yields exactly three
                        ' fields. "ResultCode<0</ResultCode" gives "ResultCode", "0" and
                        ' "/ResultCode". "<Response" gives two fields and gets no lookup. An empty
                        ' element such as "ExtraInfo></ExtraInfo" gives an empty value, so the
                        ' lookup uses the tag name alone.
                        If fields.Length = 3 Then
                            comment = GetHelpText(fields(0), fields(1))
                        End If
                        ' An empty result from GetHelpText means no match, so the bare tag is restored
                        ' without a comment.
                        If Not comment = "" Then
                            ' The ">" restores the closing tag's bracket, and the comment follows
                            ' the element on the same line. CRLF and "<" then restore the next
                            ' piece's opening bracket, for example "<ResultCode>0</ResultCode><!--
                            ' SUCCESS -->" CRLF "<".
                            xmlString &= String.Format("><!-- {0} -->" & vbCrLf & "<", comment)
                        Else
                            ' Puts the boundary back exactly as it was before the replace, with no
                            ' comment.
                            xmlString &= ">" & vbCrLf & "<"
                        End If
                    End If
                Next
            End If
            ' The rebuilt string is returned. For inputs skipped by the Record or BlockData check,
            ' this is just the tab-free copy.
            Return xmlString
        End Function

    End Class
End Namespace
