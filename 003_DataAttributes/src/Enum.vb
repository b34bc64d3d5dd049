''' <summary>
''' Attribute applied to ENUM values to flag them as deprecated
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Field, _
    AllowMultiple:=False, Inherited:=True)> _
Public Class EnumDeprecatedAttribute : Inherits Attribute

    ''' <summary>
    ''' Defaults to False until the constructor runs, and the constructor's optional argument
    ''' makes True the usual value.
    ''' </summary>
    Private _Is_Deprecated As Boolean       'is it deprecated?

    ''' <summary>
    ''' Used to specify whether an enum value (or field) is depracted
    ''' </summary>
    ''' <param name="IsDeprecated"></param>
    ''' <remarks></remarks>
    Public Sub New(Optional ByVal IsDeprecated As Boolean = True)
        ' A bare EnumDeprecated() marks the value deprecated, and passing False states
        ' explicitly that it is not.
        _Is_Deprecated = IsDeprecated   'store the information about whether it's deprecated
    End Sub

    ''' <summary>
    ''' These attributes do not implement IValidation, so Validator never evaluates them. They
    ''' are read through reflection, for example with MemberAttributes.GetAttr.
    ''' </summary>
    Public Property IsDeprecated() As Boolean
        Get
            Return _Is_Deprecated
        End Get
        Set(ByVal value As Boolean)
            _Is_Deprecated = value
        End Set
    End Property

    ''' <summary>
    ''' Returns "True" or "False" from the stored flag.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _Is_Deprecated.ToString          'return whether it's deprecated
    End Function

End Class

''' <summary>
''' Attribute applied to ENUM values to give them a description
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Field, _
    AllowMultiple:=False, Inherited:=True)> _
Public Class EnumDescriptionAttribute : Inherits Attribute

    Private _Description As String

    ''' <summary>
    ''' Used to specify the description of an enum value (or field)
    ''' </summary>
    ''' <param name="Description"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Description As String)
        ' The text is stored as given. Description and ToString return it unchanged, including
        ' Nothing if Nothing was passed.
        _Description = Description   'store the description
    End Sub

    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return _Description          'return the description
    End Function

End Class
