' Stands in for the VSTO 4.0 runtime (Microsoft.Office.Tools, Microsoft.Office.Tools.Word,
' Microsoft.VisualStudio.Tools.Applications.Runtime): the add-in base class with the lifecycle the
' Office loader drives (HostStartup / HostShutdown, called by WordHost), and the factories.
Imports System.Runtime.ExceptionServices

Namespace Microsoft.Office.Tools

Public Interface IHostItemProvider
End Interface

Public Interface ICachedDataProvider
    ReadOnly Property IsCacheInitialized As Boolean
    Sub FillCachedData(hostItem As Object)
    Function IsCached(hostItem As Object, cachedMemberName As String) As Boolean
    Function NeedsFill(hostItem As Object, cachedMemberName As String) As Boolean
    Sub StartCaching(hostItem As Object, cachedMemberName As String)
    Sub StopCaching(hostItem As Object, cachedMemberName As String)
End Interface

Public Interface CustomTaskPaneCollection
    Inherits IDisposable
    Sub BeginInit()
    Sub EndInit()
End Interface

Public Interface SmartTagCollection
    Inherits IDisposable
    Sub BeginInit()
    Sub EndInit()
End Interface

' The (empty) task pane and smart tag collections.
Friend Class EmptyCollection
    Implements CustomTaskPaneCollection, SmartTagCollection
    Public Sub BeginInit() Implements CustomTaskPaneCollection.BeginInit, SmartTagCollection.BeginInit
    End Sub
    Public Sub EndInit() Implements CustomTaskPaneCollection.EndInit, SmartTagCollection.EndInit
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

Public Interface Factory
    Function GetRibbonFactory() As Ribbon.RibbonFactory
    Function CreateCustomTaskPaneCollection(serviceProvider As IServiceProvider, hostItemProvider As IHostItemProvider, primaryCookie As String, identifier As String, containerComponent As Object) As CustomTaskPaneCollection
    Function CreateSmartTagCollection(serviceProvider As IServiceProvider, hostItemProvider As IHostItemProvider, primaryCookie As String, identifier As String, containerComponent As Object) As SmartTagCollection
End Interface

Public MustInherit Class AddInBase
    Implements System.ComponentModel.ISupportInitialize

    Private ReadOnly _factory As Factory
    Private ReadOnly _ribbons As New List(Of Ribbon.RibbonBase)

    Public Event Startup As EventHandler
    Public Event Shutdown As EventHandler

    Protected Sub New(factory As Factory, serviceProvider As IServiceProvider, primaryCookie As String, identifier As String)
        _factory = factory
    End Sub

    Protected Overridable Sub Initialize()
    End Sub

    Protected Overridable Sub InitializeDataBindings()
    End Sub

    Protected Overridable Sub FinishInitialization()
        OnStartup()
    End Sub

    Protected Overridable Sub OnStartup()
        RaiseEvent Startup(Me, EventArgs.Empty)
    End Sub

    Protected Overridable Sub OnShutdown()
        RaiseEvent Shutdown(Me, EventArgs.Empty)
    End Sub

    ' Hands over the host's Word application (the loader's factory holds it).
    Protected Function GetHostItem(Of T As Class)(type As Type, cookie As String) As T
        Dim f = TryCast(_factory, Word.HostFactory)
        Return If(f Is Nothing, Nothing, TryCast(f.Application, T))
    End Function

    ' No cached data host here.
    Public ReadOnly Property DataHost As ICachedDataProvider
        Get
            Return Nothing
        End Get
    End Property

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    ' What the Office loader does after constructing the add-in with its factory: Initialize;
    ' create the ribbons the add-in's assembly declares (each non-abstract RibbonBase subclass
    ' with a public parameterless constructor; each registers itself with its RibbonFactory, where
    ' RibbonCollectionBase.GetRibbon finds it); InitializeDataBindings; FinishInitialization
    ' (which raises Startup); then each ribbon's Load. Returns the ribbons created.
    Public Function HostStartup() As IList(Of Ribbon.RibbonBase)
        Initialize()
        Dim types As Type()
        Try
            types = Me.GetType().Assembly.GetTypes()
        Catch ex As System.Reflection.ReflectionTypeLoadException
            types = ex.Types.Where(Function(x) x IsNot Nothing).ToArray()
        End Try
        For Each t In types
            If t.IsSubclassOf(GetType(Ribbon.RibbonBase)) AndAlso Not t.IsAbstract AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                Try
                    _ribbons.Add(CType(Activator.CreateInstance(t), Ribbon.RibbonBase))
                Catch ex As System.Reflection.TargetInvocationException
                    ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
                End Try
            End If
        Next
        InitializeDataBindings()
        FinishInitialization()
        For Each r In _ribbons : r.RaiseLoad() : Next
        Return _ribbons.AsReadOnly()
    End Function

    ' What the loader does when Word closes: OnShutdown (which raises Shutdown).
    Public Sub HostShutdown()
        OnShutdown()
    End Sub
End Class

End Namespace

Namespace Microsoft.Office.Tools.Word

Public Interface ApplicationFactory
    Inherits Microsoft.Office.Tools.Factory
End Interface

' The factory the loader hands the add-in: it holds the Word application and the ribbon
' factory.
Public NotInheritable Class HostFactory
    Implements ApplicationFactory

    Private ReadOnly _ribbonFactory As New Microsoft.Office.Tools.Ribbon.RibbonFactoryImpl()

    Public ReadOnly Property Application As Microsoft.Office.Interop.Word.Application

    Public Sub New(application As Microsoft.Office.Interop.Word.Application)
        Me.Application = application
    End Sub

    Public Function GetRibbonFactory() As Microsoft.Office.Tools.Ribbon.RibbonFactory Implements Microsoft.Office.Tools.Factory.GetRibbonFactory
        Return _ribbonFactory
    End Function

    Public Function CreateCustomTaskPaneCollection(serviceProvider As IServiceProvider, hostItemProvider As Microsoft.Office.Tools.IHostItemProvider, primaryCookie As String, identifier As String, containerComponent As Object) As Microsoft.Office.Tools.CustomTaskPaneCollection Implements Microsoft.Office.Tools.Factory.CreateCustomTaskPaneCollection
        Return New Microsoft.Office.Tools.EmptyCollection()
    End Function

    Public Function CreateSmartTagCollection(serviceProvider As IServiceProvider, hostItemProvider As Microsoft.Office.Tools.IHostItemProvider, primaryCookie As String, identifier As String, containerComponent As Object) As Microsoft.Office.Tools.SmartTagCollection Implements Microsoft.Office.Tools.Factory.CreateSmartTagCollection
        Return New Microsoft.Office.Tools.EmptyCollection()
    End Function
End Class

End Namespace

Namespace Microsoft.VisualStudio.Tools.Applications.Runtime

' Marks the add-in's entry class for the loader.
<AttributeUsage(AttributeTargets.Class)>
Public NotInheritable Class StartupObjectAttribute
    Inherits Attribute
    Public Sub New(startupIndex As Integer)
    End Sub
End Class

End Namespace
