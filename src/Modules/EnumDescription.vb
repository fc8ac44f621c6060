Imports SmartRetailTester.Classes
Imports System
Imports System.Reflection
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Diagnostics

Namespace Modules
Module EnumDescription

    ''' <summary>
    ''' The value must be a named member. For an undefined number ToString gives digits, GetField
    ''' returns Nothing and the call throws. For a shared value such as 5, the name ToString picks
    ''' decides which attribute is read.
    ''' </summary>
    Public Function ToDescription([PanEntryModeEntryMode] As CEnums.Enu_PanEntryMode_EntryMode) As String
        Dim des() As DescriptionAttribute = _
        DirectCast([PanEntryModeEntryMode].GetType().GetField( _
        [PanEntryModeEntryMode].ToString()).GetCustomAttributes( _
        GetType(DescriptionAttribute), False), DescriptionAttribute())

        If des.Length > 0 Then
            Return des(0).Description
        Else
            Return [PanEntryModeEntryMode].ToString()
        End If
    End Function


    ''' <summary>
    ''' Same precondition: an out-of-range number such as 99 throws instead of returning text.
    ''' </summary>
    Public Function ToDescription([CurrencyCode] As CEnums.EnuCurrencyCode) As String
        Dim des() As DescriptionAttribute = _
        DirectCast([CurrencyCode].GetType().GetField( _
        [CurrencyCode].ToString()).GetCustomAttributes( _
        GetType(DescriptionAttribute), False), DescriptionAttribute())

        If des.Length > 0 Then
            Return des(0).Description
        Else
            Return [CurrencyCode].ToString()
        End If
    End Function


    ''' <summary>
    ''' Get the description of an enumeration
    ''' </summary>
    ''' <param name="enumConstant">Enumeration constant</param>
    ''' <returns>Description as a string</returns>
    ''' <remarks>
    ''' Uses reflection to obtain the Description Attribute of an enumeration
    ''' </remarks>
    Public Function GetDescription(ByVal enumConstant As [Enum]) As String
        ' Unlike the other helpers, an undefined value does not throw here; it lands in the Catch.
        Try
            Dim faInfo As FieldInfo = enumConstant.GetType().GetField(enumConstant.ToString())
            Dim descAttrArr() As DescriptionAttribute = _
            DirectCast(faInfo.GetCustomAttributes(GetType(DescriptionAttribute), False), _
             DescriptionAttribute())
            If descAttrArr.Length > 0 Then
                Return descAttrArr(0).Description
            End If
            Return enumConstant.ToString()
        Catch ex As Exception
            ' Reached when the value has no named field, so ToString gave its digits. For example
            ' 900123 returns "Switch" and 42 returns "Unknown 42". Text that is not a number makes
            ' Convert.ToInt32 throw out of this handler.
            Dim sEnum As String = enumConstant.ToString()
            Dim nEnum As Integer = Convert.ToInt32(sEnum)
            If nEnum >= 900000 Then
                Return "Switch"
            End If

            Return "Unknown " + sEnum
        End Try
    End Function


    ''' <summary>
    ''' Get the Display Name of an enumeration
    ''' </summary>
    ''' <param name="EnumConstant">Enumeration constant</param>
    ''' <returns>Display Name as a string</returns>
    ''' <remarks>
    ''' Required a reference to System.ComponentModel.dll
    ''' </remarks>
    Public Function GetDisplayName(ByVal EnumConstant As [Enum]) As String
        ' There is no exception handling here, so undefined values throw as in ToDescription.
        Dim fi As FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())
        Dim attr() As DisplayNameAttribute = _
        DirectCast(fi.GetCustomAttributes(GetType(DisplayNameAttribute), _
        False), DisplayNameAttribute())
        If attr.Length > 0 Then
            Return attr(0).DisplayName
        Else : Return EnumConstant.ToString()
        End If
    End Function

    ''' <summary>
    ''' Returns the description associated with an enumeration
    ''' </summary>
    ''' <param name="EnumConstant">Enumeration for which to retrieve the description</param>
    ''' <returns>Description as a string</returns>
    ''' <remarks>
    ''' Uses Reflection. Requires Imports System.ComponentModel
    ''' </remarks>
    Public Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String
        ' Gives the same result as GetDescription for named members, but throws for undefined
        ' values.
        Dim fi As FieldInfo = EnumConstant.GetType.GetField(EnumConstant.ToString)
        Dim attr() As DescriptionAttribute = DirectCast(fi.GetCustomAttributes( _
            GetType(DescriptionAttribute), False), DescriptionAttribute())
        If attr.Length > 0 Then
            Return attr(0).Description
        Else : Return EnumConstant.ToString
        End If
    End Function

End Module
End Namespace
