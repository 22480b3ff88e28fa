' Defines an assembly-level attribute that holds a version string. A shared lookup reads it back
' from whichever assembly defines a given type.
Imports System.ComponentModel

Namespace Common

    <AttributeUsage(AttributeTargets.Assembly)>
    Public Class AssemblyVersionTypeAttribute
        Inherits Attribute

        Private _version As String

        ''' <summary>
        ''' With no argument, the version is a fixed literal instead of a caller-supplied value.
        ''' </summary>
        Public Sub New()
            _version = "VERSION_PLACEHOLDER"
        End Sub

        Public Sub New(ByVal value As String)
            _version = value
        End Sub

        <Browsable(True), Description("Specifica la versione dell'assembly"),
            DesignerSerializationVisibility(DesignerSerializationVisibility.Visible),
            Bindable(False), Category("Data"), DefaultValue("0")>
        Public ReadOnly Property Version As String
            Get
                Return _version
            End Get
        End Property

        ''' <summary>
        ''' Resolves the attribute type by name with Type.GetType, then searches the assembly that
        ''' contains the given type. A missing attribute becomes an empty string.
        ''' </summary>
        Public Shared Function GetKeyAttribute(ByVal type As System.Type) As String
            Dim a As AssemblyVersionTypeAttribute
            a = DirectCast(Attribute.GetCustomAttribute(Reflection.Assembly.GetAssembly(type), System.Type.GetType("TYPE_NAME_PLACEHOLDER")), AssemblyVersionTypeAttribute)
            If a IsNot Nothing Then
                Return a.Version
            End If
            Return ""
        End Function

    End Class

End Namespace
