Imports System.Reflection
Imports System.Runtime.Serialization

''' <summary>
''' Lets BinaryFormatter create only the types that the program writes into its project and class
''' profile files: its own classes and the framework types that they hold. A file that names any
''' other type is refused with a SerializationException, as a damaged file is.
''' </summary>
Public Class WELDETOSerializationBinder
    Inherits SerializationBinder

    Private Shared ReadOnly FrameworkTypes() As Type = {GetType(ArrayList), GetType(DataSet), GetType(Version)}

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim own As Assembly = GetType(WELDETOSerializationBinder).Assembly
        Dim asmName As String = New AssemblyName(assemblyName).Name
        If asmName = own.GetName().Name AndAlso Not IsNothing(own.GetType(typeName)) Then Return own.GetType(typeName)
        For Each t As Type In FrameworkTypes
            If t.FullName = typeName AndAlso t.Assembly.GetName().Name = asmName Then Return t
        Next
        Throw New SerializationException("The type " & typeName & " does not belong in an Obbligato file.")
    End Function
End Class
