' Decodes a string of 'A'-tagged segments into labelled text: the data is split on 'A', each piece
' gives a one-digit tag, a two-digit decimal length and a value, and tags 0 to 4 are rendered as
' self-service flag, reader status bits, Cat level, AshTermType and device type. The two enums
' supply display text through their Description attributes.
Imports System.ComponentModel
Imports System.Text

Namespace Classes
Public Class PosData
    ''' <summary>
    ''' Values read from the A2 segment; numbers with no member here make the description lookup
    ''' throw.
    ''' </summary>
    Public Enum Cat
        <Description("ברירת מחדל")>
        [Default] = 0
        <Description("מכונות ממכר אוטומטיות")>
        AutomaticMachine = 1
        <Description("מסוף בשירות עצמי")>
        SelfServiceTerminal = 2
        <Description("מסוף מוגבל בסכום")>
        LimitedAmountTerminal = 3
        <Description("מסוף בשירותי טיסה")>
        FlightServiceTerminal = 4
        <Description("שמור")>
        Saved = 5
        <Description("סחר אלקטרוני")>
        Ecommerce = 6
        <Description("XXXמובייל???")>
        Mobile = 7

        <Description("מסוף שיכול לעבוד בשירות עצמי וגם כמסוף מאויש")>
        StaffedOrSelfService = 8
    End Enum
    Public Enum AshTermType
        <Description("ברירת מחדל")>
        [Default] = 0
        <Description("מסוף דלק")>
        FuelTerminal = 1
        <Description("מסוף דלק עם תמיכה בדלק דו-שלבי")>
        TwoStageFuelTerminal = 2
    End Enum
    Public Property DataPublic As String

    Public Property Parsing As String

    ''' <summary>
    ''' Parsing is computed once here, so later changes to DataPublic do not update it.
    ''' </summary>
    Public Sub New(ByVal data As String)
        DataPublic = data
        Parsing = BuildString()
    End Sub

    Private Function BuildString() As String
        Dim res As New StringBuilder()
        res.AppendLine(DataPublic)
        res.AppendLine(Environment.NewLine)
        ' An 'A' inside a value also splits the string, so values are expected to hold none.
        Dim lines As String() = DataPublic.Split("A"c)
        For Each line As String In lines
            ' Splitting a string that starts with 'A' yields an empty first piece, which is
            ' skipped.
            If String.IsNullOrEmpty(line) Then Continue For
            Dim tag As String = line.Substring(0, 1)
            Dim lenStr As String = line.Substring(1, 2)
            ' Unlike OriginalData this length is read as decimal, and it counts pairs of
            ' characters.
            Dim len As Int32 = Convert.ToInt16(lenStr)
            ' Lengths 0 and 1 both read two characters: "A00101" gives tag 0, length 1, value
            ' "01", so data is 1.
            len = If(len > 1, len * 2, 2)
            ' Every tag's value is converted to a number here, so a non-digit value throws even
            ' for tags that later read it as text.
            Dim data As Int32 = Convert.ToInt32(line.Substring(3, len))
            Select Case tag
                Case "0"
                    res.AppendLine("A0 - " & line.Substring(1))
                    res.AppendLine("Self-service-trans (עסקה בשירות עצמי/לא)")
                    res.AppendLine(If(data = 1, "1 - עסקה בשירות עצמי", "0 - עסקה שאינה בשירות עצמי"))
                    res.AppendLine("")
                    Exit Select
                Case "1"
                    res.AppendLine("A1 - " & line.Substring(1))
                    res.AppendLine("PP-status (סטטוס קורא הכרטיסים)")
                    ' The four characters are the magnetic, EMV, contactless magnetic and
                    ' contactless EMV flags; "1" selects the first text and anything else the
                    ' second, and a value shorter than four characters throws.
                    Dim binData As String = line.Substring(3, len)
                    res.AppendLine(binData)
                    res.AppendLine("מגנטי " & (If(binData.Substring(0, 1) = "1", "תקין", "לא תקין")))
                    res.AppendLine("EMV " & (If(binData.Substring(1, 1) = "1", "תקין", "לא תקין")))
                    res.AppendLine("CTLS מגנטי " & (If(binData.Substring(2, 1) = "1", "תקין", "לא תקין")))
                    res.AppendLine("CTLS EMV " & (If(binData.Substring(3, 1) = "1", "תקין", "לא תקין")))
                    res.AppendLine("")
                    Exit Select
                Case "2"
                    res.AppendLine("A2 - " & line.Substring(1))
                    res.AppendLine("Cat-level")
                    res.AppendLine(Convert.ToString(data) & " - " & GetCatLevelEnumDescription(CType(data, Cat)))
                    res.AppendLine("")
                    Exit Select
                Case "3"
                    res.AppendLine("A3 - " & line.Substring(1))
                    res.AppendLine("ash-term-type (ציון למסוף עם דרישות מיוחדות באשראית)")
                    ' A Description lookup by member name, so the value is expected to be 0 to 2.
                    res.AppendLine(Convert.ToString(data) & " - " & GetAshTermTypeEnumDescription(CType(data, AshTermType)))
                    res.AppendLine("")
                    Exit Select
                Case "4"
                    res.AppendLine("A4 - " & line.Substring(1))
                    res.AppendLine("mpos-device-type (סוגי מכשירים בשימוש בעסקאות מובייל)")
                    ' D2 pads to two digits, so 5 prints as "05".
                    res.AppendLine(data.ToString("D2"))
                    res.AppendLine("")
                    Exit Select
                Case Else
                    ' Unknown tags add only a blank line.
                    res.AppendLine("")
                    Exit Select
            End Select
        Next
        Return res.ToString()
    End Function
End Class
End Namespace
