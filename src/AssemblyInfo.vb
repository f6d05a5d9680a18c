Imports System.Reflection

Public Class AssemblyInfo

Private myType As Type

' Initializes myType to contain the reference to the assembly-level attributes.
Public Sub New ()
    myType = GetType(frmMain)
End Sub

''' <summary>Get The Name of the Current Assembly</summary>
Public ReadOnly Property AsmName() As String
    Get
        Return myType.Assembly.GetName().Name.ToString()
    End Get
End Property

''' <summary>Get the Full Name of the Current Assembly</summary>
Public ReadOnly Property AsmFQName() As String
    Get
        Return myType.Assembly.GetName().FullName.ToString()
    End Get
End Property

''' <summary>Get Assembly's base code</summary>
Public ReadOnly Property CodeBase() As String
    Get
        Return myType.Assembly.CodeBase
    End Get
End Property

''' <summary>Get Assembly's Copyright</summary>
Public ReadOnly Property Copyright() As String
    Get
        Dim attributeType As Type = GetType(AssemblyCopyrightAttribute)
        Dim attributes() As Object = myType.Assembly.GetCustomAttributes(attributeType, False)
        Dim assemblyInfo As AssemblyCopyrightAttribute = CType(attributes(0), AssemblyCopyrightAttribute)
        Return assemblyInfo.Copyright
    End Get
End Property

''' <summary>Get Assembly's Company</summary>
Public ReadOnly Property Company() As String
    Get
        Dim attributeType As Type = GetType(AssemblyCompanyAttribute)
        Dim attributes() As Object = myType.Assembly.GetCustomAttributes(attributeType, False)
        Dim assemblyInfo As AssemblyCompanyAttribute = CType(attributes(0), AssemblyCompanyAttribute)
        Return assemblyInfo.Company
    End Get
End Property

''' <summary>Get Assembly's Description</summary>
Public ReadOnly Property Description() As String
    Get
        Dim attributeType As Type = GetType(AssemblyDescriptionAttribute)
        Dim attributes() As Object = myType.Assembly.GetCustomAttributes(attributeType, False)
        Dim assemblyInfo As AssemblyDescriptionAttribute = CType(attributes(0), AssemblyDescriptionAttribute)
        Return assemblyInfo.Description
    End Get
End Property

''' <summary>Get Assembly's Product</summary>
Public ReadOnly Property Product() As String
    Get
        Dim attributeType As Type = GetType(AssemblyProductAttribute)
        Dim attributes() As Object = myType.Assembly.GetCustomAttributes(attributeType, False)
        Dim assemblyInfo As AssemblyProductAttribute = CType(attributes(0), AssemblyProductAttribute)
        Return assemblyInfo.Product
    End Get
End Property

''' <summary>Get Assembly's Title</summary>
Public ReadOnly Property Title() As String
    Get
        Dim attributeType As Type = GetType(AssemblyTitleAttribute)
        Dim attributes() As Object = myType.Assembly.GetCustomAttributes(attributeType, False)
        Dim assemblyInfo As AssemblyTitleAttribute = CType(attributes(0), AssemblyTitleAttribute)
        Return assemblyInfo.Title
    End Get
End Property

''' <summary>Get Assembly's Version</summary>
Public ReadOnly Property Version() As String
    Get
        Return myType.Assembly.GetName().Version.ToString()
    End Get
End Property

End Class
