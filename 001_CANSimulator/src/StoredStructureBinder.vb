''' <summary>
''' Lets a BinaryFormatter build only the one structure that a settings (.dcfg) or object
''' dictionary (.od) file holds; any other type named in the file stops the read.
''' </summary>
Public Class StoredStructureBinder
    Inherits Runtime.Serialization.SerializationBinder

    Private ReadOnly Stored As Type

    Public Sub New(ByVal Stored As Type)
        Me.Stored = Stored
    End Sub

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        If typeName = Stored.FullName Then Return Stored
        Throw New Runtime.Serialization.SerializationException("The file holds a " & typeName & ", not a " & Stored.Name)
    End Function
End Class
