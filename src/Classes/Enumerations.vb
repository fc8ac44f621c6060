Imports System.ComponentModel
Namespace Classes
''' <summary>
''' Helpers that turn an enum value into display text, using its Description attribute when it has
''' one.
''' </summary>
Module Enumerations
#Region "MessageSpecs"
    ''' <summary>
    ''' Falls back to the member name when no Description attribute is present. None of the Brand
    ''' members carry one, so this always returns the name.
    ''' </summary>
    Public Function GetBrandEnumDescription(ByVal value As MessageSpecs.Brand) As String
        ' GetField looks up a named member, so the value is expected to be a defined member of the
        ' enum.
        Dim g As DescriptionAttribute = TryCast(TryCast(value, [Enum]).GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(g Is Nothing, value.ToString(), g.Description)
    End Function

    Public Function GetSolekEnumDescription(ByVal value As MessageSpecs.Solek) As String
        Dim g As DescriptionAttribute = TryCast(TryCast(value, [Enum]).GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(g Is Nothing, value.ToString(), g.Description)
    End Function

    Public Function GetManpikEnumDescription(ByVal value As MessageSpecs.Manpik) As String
        Dim g As DescriptionAttribute = TryCast(TryCast(value, [Enum]).GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(g Is Nothing, value.ToString(), g.Description)
    End Function
#End Region
#Region "A1"
    Public Function GetCatLevelEnumDescription(ByVal value As PosData.Cat) As String
        Dim g As DescriptionAttribute = TryCast(TryCast(value, [Enum]).GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(g Is Nothing, value.ToString(), g.Description)
    End Function

    ''' <summary>
    ''' This overload is chosen by the argument type, so AshTermType values resolve here despite the
    ''' Cat-level name.
    ''' </summary>
    Public Function GetCatLevelEnumDescription(ByVal value As PosData.AshTermType) As String
        Dim g As DescriptionAttribute = TryCast(TryCast(value, [Enum]).GetType().GetField(value.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False).SingleOrDefault(), DescriptionAttribute)
        Return If(g Is Nothing, value.ToString(), g.Description)
    End Function

#End Region


End Module
End Namespace
