' Describes a user-defined action as a display name, an executable path and an argument string.
' Each is edited in the property grid's General category and stored as a plain string with no
' checks.
#Region "Imports"


Imports System.ComponentModel
Imports System.Xml.Serialization

#End Region


Namespace Types
    ''' <summary>
    ''' The empty-string initializers match each DefaultValue(""), so empty properties are left out
    ''' of serialized XML and read back as empty.
    ''' </summary>
    <Serializable()> _
    Public Class CustomAction

        Private _name As String = ""
        Private _fileName As String = ""
        Private _parameters As String = ""


        <Browsable(True), Description("The name of the action."), DefaultValue("")> _
        <Category("General")> _
        Public Property Name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        <Browsable(True), DefaultValue("")> _
        <Category("General")> _
        <Description("The full path and filename of the application to executed for the action.")> _
        Public Property Filename() As String
            Get
                Return _fileName
            End Get
            Set(ByVal value As String)
                _fileName = value
            End Set
        End Property

        <Category("General")> _
        <Description("The parameters that should be passed to the filename for the action."), DefaultValue("")> _
        <Browsable(True)> _
        Public Property Parameters() As String
            Get
                Return _parameters
            End Get
            Set(ByVal value As String)
                _parameters = value
            End Set
        End Property

        ''' <summary>
        ''' Only the name is set here; Filename and Parameters keep their empty-string initializers.
        ''' </summary>
        Public Sub New(ByVal name As String)
            _name = name
        End Sub

        ''' <summary>
        ''' Declaring New(name) removes the implicit parameterless constructor, so this one is
        ''' needed for serializers and designers to create an instance.
        ''' </summary>
        Public Sub New()

        End Sub


    End Class
End Namespace
