' Stand-in (stubs/), compiled in only when not building on Windows. Under Mono, Microsoft.VisualBasic's
' UploadFile with showUI True throws NullReferenceException while it builds its progress dialog. This
' Network takes Form3's call as it is written and hands it on to the runtime's own UploadFile with
' showUI False.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Network() As NetworkWithoutDialog
            Get
                Return New NetworkWithoutDialog()
            End Get
        End Property
    End Class

    Friend Class NetworkWithoutDialog
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub UploadFile(ByVal sourceFileName As String, ByVal address As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal onUserCancel As Global.Microsoft.VisualBasic.FileIO.UICancelOption)
            MyBase.UploadFile(sourceFileName, address, userName, password, False, connectionTimeout, onUserCancel)
        End Sub
    End Class
End Namespace
