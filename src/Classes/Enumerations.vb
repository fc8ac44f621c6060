' Turns enum values of MessageSpecs and PosData into display text: each function finds the enum
' member by the value's name, reads its DescriptionAttribute and falls back to the member name
' when there is none. The five functions differ only in parameter type, and the Parsing builders
' in MessageSpecs and PosData call them.
Imports System.ComponentModel
Namespace Classes
Module Enumerations
#Region "MessageSpecs"
    Public Function GetBrandEnumDescription(ByVal value As MessageSpecs.Brand) As String
        ' A value with no named member has a numeric ToString, so GetField returns Nothing and
        ' this line throws before any fallback applies.
        Dim descriptionAttr As DescriptionAttribute = TryCast(value.GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        ' The MessageSpecs enums carry no Description attributes, so Brand.Visa, for example,
        ' comes back as "Visa".
        Return If(descriptionAttr Is Nothing, value.ToString(), descriptionAttr.Description)
    End Function

    Public Function GetSolekEnumDescription(ByVal value As MessageSpecs.Solek) As String
        Dim descriptionAttr As DescriptionAttribute = TryCast(value.GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(descriptionAttr Is Nothing, value.ToString(), descriptionAttr.Description)
    End Function

    Public Function GetManpikEnumDescription(ByVal value As MessageSpecs.Manpik) As String
        Dim descriptionAttr As DescriptionAttribute = TryCast(value.GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(descriptionAttr Is Nothing, value.ToString(), descriptionAttr.Description)
    End Function
#End Region
#Region "PosData"
    Public Function GetCatLevelEnumDescription(ByVal value As PosData.Cat) As String
        Dim descriptionAttr As DescriptionAttribute = TryCast(value.GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(descriptionAttr Is Nothing, value.ToString(), descriptionAttr.Description)
    End Function

    Public Function GetAshTermTypeEnumDescription(ByVal value As PosData.AshTermType) As String
        Dim descriptionAttr As DescriptionAttribute = TryCast(value.GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(descriptionAttr Is Nothing, value.ToString(), descriptionAttr.Description)
    End Function

#End Region


End Module
End Namespace
