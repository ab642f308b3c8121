Namespace My

    'My.Computer.Network, with the one member that fails under Mono.
    Partial Friend Class MyComputer
        Private ReadOnly NetworkDevice As New MyNetwork

        Public Shadows ReadOnly Property Network() As MyNetwork
            Get
                Return NetworkDevice
            End Get
        End Property
    End Class

    Friend Class MyNetwork
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        ''' <summary>
        ''' Mono's Microsoft.VisualBasic throws a NullReferenceException while it builds the
        ''' progress dialog of showUI, so under Mono the file is fetched without that dialog.
        ''' </summary>
        Public Overloads Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            MyBase.DownloadFile(address, destinationFileName, userName, password, showUI AndAlso Type.GetType("Mono.Runtime") Is Nothing, connectionTimeout, overwrite)
        End Sub
    End Class

End Namespace
