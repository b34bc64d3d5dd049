Imports AkWarmEnergyLibraryEntities

Public Class ReflectionHelper
    ''' <summary>
    ''' The class must sit directly in the AkWarmEnergyLibraryEntities namespace and have a public
    ''' parameterless constructor. Assembly.CreateInstance returns Nothing when no type has that
    ''' full name.
    ''' </summary>
    Public Shared Function NewObjectFromClassName(ByVal ClassName As String) As Object
        Dim myAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetAssembly(GetType(EnergyLibraryObject))
        Dim myObject As Object = myAssembly.CreateInstance("AkWarmEnergyLibraryEntities." & ClassName)
        Return myObject
    End Function
End Class
