#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

#Region " Imports "

Imports System.Reflection

#End Region

#Region " Class: SplashScreen "

Public Class SplashScreen
    Inherits System.Windows.Forms.Form

#Region " Constructor & Destructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim myAssembly As Assembly
        myAssembly = Reflection.Assembly.GetAssembly(Me.GetType)

        ' The assembly must carry an AssemblyCopyrightAttribute; with none, the array is empty
        ' and indexing (0) throws.
        Dim myCopyrightAttribute As AssemblyCopyrightAttribute = CType(myAssembly.GetCustomAttributes(GetType(AssemblyCopyrightAttribute), False)(0), AssemblyCopyrightAttribute)

        ' Major and minor, however many digits each: "1.10.0+abc" gives "Version 1.10".
        Me.lblVersion.Text = "Version " & String.Join(".", Application.ProductVersion.Split("."c, "+"c), 0, 2)
        Me.lblCopyright.Text = myCopyrightAttribute.Copyright

    End Sub

#End Region

End Class

#End Region
