' Loads the embedded application icon and reads version metadata from the running assembly's file
' once, in the constructor, then exposes them as read-only properties.
Imports System.IO
Imports System.Reflection

Public Class ExecutableInfo
    Private objIco As Icon
    Private objVerInfo As System.Diagnostics.FileVersionInfo
    Public Sub New()
        Dim SrcAsm As Assembly = System.Reflection.Assembly.GetExecutingAssembly
        ' The resource name must match the embedded icon's manifest name exactly, or the stream
        ' cannot be opened.
        Dim st As Stream = SrcAsm.GetManifestResourceStream("MemoCalc.Icon1.ico")
        objIco = New Icon(st)
        st.Close()
        objVerInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Assembly.GetExecutingAssembly.Location)

    End Sub
    Public ReadOnly Property Icon() As Icon
        Get
            Return objIco
        End Get
    End Property
    Public ReadOnly Property FileVersion() As String
        Get
            Return objVerInfo.FileVersion
        End Get
    End Property
    Public ReadOnly Property Copyright() As String
        Get
            Return objVerInfo.LegalCopyright
        End Get
    End Property
    Public ReadOnly Property ProductName() As String
        Get
            Return objVerInfo.ProductName
        End Get
    End Property
    Public ReadOnly Property Comments() As String
        Get
            Return objVerInfo.Comments
        End Get
    End Property
End Class
