' Stand-in for what Mono lacks: Debian's Mono System.Data.Entity.dll ships without its
' embedded schema resources, so no entity model loads. Install hands each missing
' resource request on to package EntityFramework 6.1.3, which embeds the same resources
' under the same names. Call it before the first ClaimsEntities is made.
Public Module EntitySchemaResources
    Public Sub Install()
        AddHandler AppDomain.CurrentDomain.ResourceResolve,
            Function(sender As Object, e As ResolveEventArgs) Assembly.Load("EntityFramework")
    End Sub
End Module
