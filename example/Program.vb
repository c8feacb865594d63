''' <summary>
''' Prints two application strings, adds a blend for each command-line argument, and then lists
''' every stored blend by ID through a fresh context.
''' </summary>
Module Program
    Sub Main(args As String())
        EntitySchemaResources.Install()
        Console.WriteLine(ApplicationStrings.ApplicationName)
        Console.WriteLine(ApplicationStrings.BlendsPageTitle)
        Using context As New ClaimsEntities()
            If Not context.DatabaseExists() Then context.CreateDatabase()
            For i = 0 To args.Length - 1
                ' IDs start at 1, so arguments "a b" become blends 1 a and 2 b.
                context.AddToBlends(Blend.CreateBlend(i + 1, args(i)))
            Next
            context.SaveChanges()
        End Using
        Using context As New ClaimsEntities()
            For Each blend In context.Blends.OrderBy(Function(b) b.BlendID)
                Console.WriteLine("{0} {1}", blend.BlendID, blend.BlendName)
            Next
        End Using
    End Sub
End Module
