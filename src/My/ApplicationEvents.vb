Namespace My
    ' The stand-ins of the outside libraries (Stubs.dll) are merged into the exe, not deployed
    ' beside it: load them from the embedded resources before any form needs them.
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            EmbeddedAssemblyLoader.LoadEmbeddedAssembly("Stubs.dll", "Stubs.dll")
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, args) EmbeddedAssemblyLoader.GetLoadedAssembly(args.Name)
        End Sub
    End Class
End Namespace
