Imports DataAttributes

''' <summary>
''' Several instances may sit on one member, each checking a separate library lookup. Derived
''' classes inherit them.
''' </summary>
<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, AllowMultiple:=True, Inherited:=True)> _
Public Class ValidateLibraryValueAttribute
    Inherits Attribute
    Implements IValidation

    Private _Message As String = ""
    Private _EnergyLibraryClassName As String = ""
    Private _EnergyLibraryPropertyName As String = "ID"
    Private _WhereClause As String = ""

    ''' <summary>
    ''' The property name defaults to "ID" and the extra filter to empty, so a single argument
    ''' checks the value against the named entity's ID.
    ''' </summary>
    Public Sub New(ByVal EnergyLibraryEntityClassName As String, Optional ByVal EnergyLibraryEntityPropertyName As String = "ID", Optional ByVal WhereClause As String = "")
        _EnergyLibraryClassName = EnergyLibraryEntityClassName
        _EnergyLibraryPropertyName = EnergyLibraryEntityPropertyName
        _WhereClause = WhereClause
    End Sub

    Public Property EnergyLibraryEntityClassName() As String
        Get
            Return _EnergyLibraryClassName
        End Get
        Set(ByVal value As String)
            _EnergyLibraryClassName = value
        End Set
    End Property

    Public Property EnergyLibraryEntityPropertyName() As String
        Get
            Return _EnergyLibraryPropertyName
        End Get
        Set(ByVal value As String)
            _EnergyLibraryPropertyName = value
        End Set
    End Property

    Public Property WhereClause() As String
        Get
            Return _WhereClause
        End Get
        Set(ByVal value As String)
            _WhereClause = value
        End Set
    End Property

    ''' <summary>
    ''' A value is valid when the named library entity has at least one row matching it. Nothing is
    ''' invalid, and -9 is accepted without any lookup.
    ''' </summary>
    Public Function IsValid(ByVal val As Object) As Boolean Implements IValidation.IsValid
        If val Is Nothing Then
            Return False
        End If
        If val = CShort(-9) Then
            Return True
        End If
        ' The filter is built as text with the value unquoted, so it suits numeric values. For
        ' example, 42 with a WhereClause of "Type = 3" gives "ID = 42 And Type = 3".
        Dim where As String = _EnergyLibraryPropertyName & " = " & val.ToString()
        If _WhereClause <> "" Then
            where = where & " And " & _WhereClause
        End If
        ' Any failure during the lookup, including a bad filter or an unknown class name, reports
        ' the value as invalid rather than propagating.
        Try
            Dim objs As Object = EnergyUtil.EnergyLibrary().GetEnergyLibraryObjects(_EnergyLibraryClassName, where, "")
            If objs.Count > 0 Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Property Message() As String Implements IValidation.Message
        Get
            ' Falls back to a generic message when none was set.
            If _Message.Length > 0 Then
                Return _Message
            End If
            Return "Invalid library value."
        End Get
        Set(ByVal value As String)
            _Message = value
        End Set
    End Property

End Class
