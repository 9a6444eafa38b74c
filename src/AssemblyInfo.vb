''' <summary>
''' This gets the values from the assembly's attributes.
''' </summary>
Public Class AssemblyInfo

#Region "Declare Variables"
    Private myType As Type
#End Region

#Region "Constructors"
    ' Uses the type from an 
    ' object inside the assembly
    Public Sub New()
        ' Every property reads from the assembly that contains CalcAbout, so moving that type to
        ' another assembly changes every value shown.
        Me.myType = GetType(CalcAbout)
    End Sub

#End Region

#Region "Class Properties"
    Public ReadOnly Property AsmName() As String
        Get
            Return myType.Assembly.GetName.Name.ToString
        End Get
    End Property
    Public ReadOnly Property AsmFQName() As String
        Get
            ' The full name adds version, culture and public key token to the simple name.
            Return myType.Assembly.GetName.FullName.ToString
        End Get
    End Property
    Public ReadOnly Property CodeBase() As String
        Get
            Return myType.Assembly.CodeBase
        End Get
    End Property
    Public ReadOnly Property Copyright() As String
        Get
            ' Copyright info is accessed through a different
            ' assembly attribute than are other values.
            Dim attributeType As Type
            attributeType = GetType(System.Reflection.AssemblyCopyrightAttribute)

            Dim copyrightAttributes() As System.Reflection.AssemblyCopyrightAttribute
            copyrightAttributes = CType(myType.Assembly.GetCustomAttributes(attributeType, False), System.Reflection.AssemblyCopyrightAttribute())

            Dim attr As System.Reflection.AssemblyCopyrightAttribute
            ' Index 0 assumes the assembly declares this attribute; with none, the array is empty
            ' and this throws IndexOutOfRangeException.
            attr = copyrightAttributes(0)

            Return attr.Copyright
        End Get
    End Property
    Public ReadOnly Property Company() As String
        Get
            ' Company info is accessed through a different
            ' assembly attribute than are other values.
            Dim attributeType As Type
            attributeType = GetType(System.Reflection.AssemblyCompanyAttribute)

            Dim companyAttributes() As System.Reflection.AssemblyCompanyAttribute
            companyAttributes = CType(myType.Assembly.GetCustomAttributes(attributeType, False), System.Reflection.AssemblyCompanyAttribute())

            Dim attr As System.Reflection.AssemblyCompanyAttribute
            attr = companyAttributes(0)

            Return attr.Company
        End Get
    End Property
    Public ReadOnly Property Description() As String
        Get
            ' Description info is accessed through a different
            ' assembly attribute than are other values.
            Dim attributeType As Type
            attributeType = GetType(System.Reflection.AssemblyDescriptionAttribute)

            Dim descriptionAttributes() As System.Reflection.AssemblyDescriptionAttribute
            descriptionAttributes = CType(myType.Assembly.GetCustomAttributes(attributeType, False), System.Reflection.AssemblyDescriptionAttribute())

            Dim attr As System.Reflection.AssemblyDescriptionAttribute
            attr = descriptionAttributes(0)

            Return attr.Description
        End Get
    End Property
    Public ReadOnly Property Product() As String
        Get
            ' Product info is accessed through a different
            ' assembly attribute than are other values.
            Dim attributeType As Type
            attributeType = GetType(System.Reflection.AssemblyProductAttribute)

            Dim productAttributes() As System.Reflection.AssemblyProductAttribute
            productAttributes = CType(myType.Assembly.GetCustomAttributes(attributeType, False), System.Reflection.AssemblyProductAttribute())

            Dim attr As System.Reflection.AssemblyProductAttribute
            attr = productAttributes(0)

            Return attr.Product
        End Get
    End Property
    Public ReadOnly Property Title() As String
        Get
            ' Title info is accessed through a different
            ' assembly attribute than are other values.
            Dim attributeType As Type
            attributeType = GetType(System.Reflection.AssemblyTitleAttribute)

            Dim titleAttributes() As System.Reflection.AssemblyTitleAttribute
            titleAttributes = CType(myType.Assembly.GetCustomAttributes(attributeType, False), System.Reflection.AssemblyTitleAttribute())

            Dim attr As System.Reflection.AssemblyTitleAttribute

            attr = titleAttributes(0)

            Return attr.Title
        End Get
    End Property
    Public ReadOnly Property Version() As String
        Get
            Return myType.Assembly.GetName.Version.ToString
        End Get
    End Property
#End Region

End Class
