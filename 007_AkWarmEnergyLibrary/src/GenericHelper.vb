Imports System.Reflection

''' <remarks>Ref: http://www.eggheadcafe.com/articles/20040426.asp</remarks>
Public Class GenericHelper

    ''' <summary>
    ''' Creates an empty List(Of ListType) for a type known only at run time; for example,
    ''' GetType(Utility) gives a new List(Of Utility), returned as Object.
    ''' </summary>
    Public Shared Function NewGenericListFromType(ByVal ListType As Type) As Object
        Dim objCons As ConstructorInfo
        Dim gListObjectType As Type
        gListObjectType = (GetType(List(Of )).MakeGenericType(ListType))
        objCons = gListObjectType.GetConstructor(System.Type.EmptyTypes)
        Return (objCons.Invoke(Nothing))

    End Function


End Class
