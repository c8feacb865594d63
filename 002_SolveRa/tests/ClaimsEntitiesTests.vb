''' <summary>
''' Checks that blends saved through one ClaimsEntities context can be read back by a new context on
''' the configured database. The shared constructor runs once before any test: it installs the
''' resource handler and then creates the database if it is missing. Each test saves and disposes
''' its context before opening another, so reads go to the database rather than to the first
''' context's tracked objects.
''' </summary>
Public Class ClaimsEntitiesTests
    Private Shared ReadOnly ConnectionString As String =
        ConfigurationManager.ConnectionStrings("ClaimsEntities").ConnectionString

    Shared Sub New()
        EntitySchemaResources.Install()
        Using context As New ClaimsEntities()
            If Not context.DatabaseExists() Then context.CreateDatabase()
        End Using
    End Sub

    <Fact>
    Public Sub AddedBlendsAreReadBackByANewContext()
        Using context As New ClaimsEntities()
            ' IDs are added out of order (102 before 101), so the expected order must come from
            ' OrderBy, not from insertion.
            context.AddToBlends(Blend.CreateBlend(102, "Robusta"))
            context.AddToBlends(Blend.CreateBlend(101, "Arabica"))
            context.SaveChanges()
        End Using
        Using context As New ClaimsEntities(New EntityConnection(ConnectionString))
            ' The 100–200 ID range leaves out blend 201 written by the rename test.
            Dim names = context.Blends.Where(Function(b) b.BlendID > 100 AndAlso b.BlendID < 200).
                OrderBy(Function(b) b.BlendID).Select(Function(b) b.BlendName).ToList()
            Assert.Equal({"Arabica", "Robusta"}, names)
        End Using
    End Sub

    <Fact>
    Public Sub RenamedBlendIsSavedForANewContext()
        Using context As New ClaimsEntities(ConnectionString)
            context.AddToBlends(Blend.CreateBlend(201, "House"))
            context.SaveChanges()
        End Using
        Using context As New ClaimsEntities(ConnectionString)
            context.Blends.Single(Function(b) b.BlendID = 201).BlendName = "House Special"
            context.SaveChanges()
        End Using
        Using context As New ClaimsEntities(New EntityConnection(ConnectionString))
            ' This third context passes an EntityConnection, so the renamed value is read back
            ' through the other constructor as well.
            Assert.Equal("House Special", context.Blends.Single(Function(b) b.BlendID = 201).BlendName)
        End Using
    End Sub

    <Fact>
    Public Sub BlendWithoutNameIsRefused()
        ' The factory call must throw by itself, without any context or SaveChanges.
        Assert.Throws(Of ConstraintException)(Function() Blend.CreateBlend(301, Nothing))
    End Sub
End Class
