' Stand-in for the part of System.Management (WMI) that DalreTix calls: WMI is Windows-only and
' Mono's ManagementClass.GetInstances() throws NotImplementedException. Only the class
' Win32_OperatingSystem has an instance; it answers "OSLanguage" with this machine's UI culture LCID.
Namespace Global.System.Management

    Public Class ManagementClass
        Private mPath As String

        Public Sub New(ByVal path As String)
            mPath = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim Instances As New ManagementObjectCollection
            If mPath = "Win32_OperatingSystem" Then
                Dim OS As New ManagementObject
                OS.Properties("OSLanguage") = Globalization.CultureInfo.CurrentUICulture.LCID
                Instances.Add(OS)
            End If
            Return Instances
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits Collections.ObjectModel.Collection(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Friend ReadOnly Properties As New Collections.Generic.Dictionary(Of String, Object)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName)
            End Get
        End Property
    End Class

End Namespace
