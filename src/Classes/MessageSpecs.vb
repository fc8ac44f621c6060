' Splits a fixed-position message code into brand, solek and manpik enums plus a trailing UID,
' then renders each with its number and name as Parsing text.
Imports System.Text

Namespace Classes

Public Class MessageSpecs
    Public Enum Brand
        PL = 0
        Mastercard = 1
        Visa = 2
        Dinners = 3
        Amex = 4
        Isracard = 5
        JCB = 6
        Discover = 7
        Maestro = 8
    End Enum
    Public Enum Solek
        Isracard = 1
        Cal = 2
        Leumicard = 6
    End Enum
    Public Enum Manpik
        Tourist = 0
        Isracard = 1
        Cal = 2
        Leumicard = 6
    End Enum

    Public Property DataPublic As String
    Public Property Parsing As String
    Public Property BrandType As Brand
    Public Property SolekType As Solek
    Public Property ManpikType As Manpik

    Public Sub New(ByVal data As String)
        DataPublic = data
        ' Characters 0-2 are the brand, 3-4 the solek, 5-6 the manpik and the rest the UID:
        ' "0020106XYZ" gives Visa, Isracard, Leumicard and UID "XYZ".
        BrandType = Convert.ToInt16(data.Substring(0, 3))
        SolekType = Convert.ToInt16(data.Substring(3, 2))
        ManpikType = Convert.ToInt16(data.Substring(5, 2))
        Parsing = BuildString()
    End Sub

    Private Function BuildString() As String
        Dim res As New StringBuilder()
        res.AppendLine(DataPublic)
        res.AppendLine(Environment.NewLine)
        ' A number with no member in its enum, such as solek 3, makes the description lookup
        ' throw.
        res.AppendLine(String.Format("Brand - {0} - {1}", CInt(BrandType), GetBrandEnumDescription(BrandType)))
        res.AppendLine(String.Format("Solek - {0} - {1}", CInt(SolekType), GetSolekEnumDescription(SolekType)))
        res.AppendLine(String.Format("Manpik - {0} - {1}", CInt(ManpikType), GetManpikEnumDescription(ManpikType)))
        res.AppendLine(String.Format("UID - {0}", DataPublic.Substring(7)))
        Return res.ToString()
    End Function
End Class
End Namespace
