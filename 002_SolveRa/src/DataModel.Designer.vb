Option Strict On
Option Explicit On

Imports System
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

Partial Public Class ClaimsEntities
    Inherits ObjectContext

    #Region "Constructors"

    Public Sub New()
        MyBase.New("name=ClaimsEntities", "ClaimsEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated()
    End Sub

    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "ClaimsEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated()
    End Sub

    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "ClaimsEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated()
    End Sub

    #End Region

    #Region "Partial Methods"

    Partial Private Sub OnContextCreated()
    End Sub

    #End Region

    #Region "ObjectSet Properties"

    Public ReadOnly Property Blends() As ObjectSet(Of Blend)
        Get
            If (Me._Blends Is Nothing) Then
                Me._Blends = MyBase.CreateObjectSet(Of Blend)("Blends")
            End If
            Return Me._Blends
        End Get
    End Property
    Private _Blends As ObjectSet(Of Blend)

    #End Region

    #Region "AddTo Methods"

    Public Sub AddToBlends(ByVal blend As Blend)
        MyBase.AddObject("Blends", blend)
    End Sub

    #End Region

End Class

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="ClaimsModel", Name:="Blend")>
<Serializable()>
<DataContractAttribute(IsReference:=true)>
Partial Public Class Blend
    Inherits EntityObject

    #Region "Factory Method"

    '''<summary>
    ''' Create a new Blend object.
    '''</summary>
    '''<param name="blendID">Initial value of BlendID.</param>
    '''<param name="blendName">Initial value of BlendName.</param>
    Public Shared Function CreateBlend(ByVal blendID As Global.System.Int32, ByVal blendName As String) As Blend
        Dim newBlend As Blend = New Blend()
        newBlend.BlendID = blendID
        newBlend.BlendName = blendName
        Return newBlend
    End Function

    #End Region

    #Region "Primitive Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)>
    <DataMemberAttribute>
    Public Property BlendID() As Int32
        Get
            Return Me._BlendID
        End Get
        Set(ByVal value As Int32)
            If (Me._BlendID <> value) Then
                Me.ReportPropertyChanging("BlendID")
                Me._BlendID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("BlendID")
            End If
        End Set
    End Property
    Private _BlendID As Int32

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)>
    <DataMemberAttribute>
    Public Property BlendName() As String
        Get
            Return Me._BlendName
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("BlendName")
            Me._BlendName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("BlendName")
        End Set
    End Property
    Private _BlendName As String

    #End Region
End Class
