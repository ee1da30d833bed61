' Loads the zxing library from bytes embedded in the application's resources whenever the runtime
' cannot locate it otherwise.
Namespace My
    Partial Class MyApplication
        Private Sub AppStart(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveAssemblies
        End Sub

        Private Function ResolveAssemblies(sender As Object, e As ResolveEventArgs) As Reflection.Assembly
            Dim requestedName As New Reflection.AssemblyName(e.Name)
            ' Version and culture are ignored; any other name returns Nothing, so its load fails
            ' normally.
            Select Case requestedName.Name
                Case "zxing"
                    Return System.Reflection.Assembly.Load(My.Resources.zxing)
            End Select

            Return Nothing
        End Function
    End Class
End Namespace
