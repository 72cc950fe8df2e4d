' Hosts the add-in inside Word. Construction and Initialize fetch the Word Application object,
' publish this instance and the factory through Globals, and create the task pane and smart tag
' collections that the begin, end and shutdown steps later work on. Once startup finishes, the
' Startup handler runs the version, trial and registration checks and ignores any error they
' raise. Word's close, print and save events are handled here: closing a document closes the open
' formula and bookmark forms, while printing and saving run a formula recalculation only when the
' matching user setting is on.
Imports Microsoft.Office.Tools.Word
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.CodeDom.Compiler
Imports Word = Microsoft.Office.Interop.Word

<Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObject(0), System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>
Public NotInheritable Class ThisAddIn
    Inherits Microsoft.Office.Tools.AddInBase

    Friend WithEvents CustomTaskPanes As Microsoft.Office.Tools.CustomTaskPaneCollection
    Friend WithEvents VstoSmartTags As Microsoft.Office.Tools.SmartTagCollection

    <GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Friend WithEvents Application As Word.Application

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never)>
    Public Sub New(ByVal factory As ApplicationFactory, ByVal serviceProvider As System.IServiceProvider)
        MyBase.New(factory, serviceProvider, "AddIn", "ThisAddIn")
        ' Globals.Factory accepts only its first assignment, so a second construction in the same
        ' process would throw NotSupportedException here.
        Globals.Factory = factory
    End Sub

    <DebuggerNonUserCode(), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), EditorBrowsable(EditorBrowsableState.Never)>
    Protected Overrides Sub Initialize()
        MyBase.Initialize()
        ' Application is set before Globals.ThisAddIn is published, so code such as the module
        ' fields that read Globals.ThisAddIn.Application gets a live Word object once this method
        ' has run.
        Me.Application = Me.GetHostItem(Of Word.Application)(GetType(Word.Application), "Application")
        Globals.ThisAddIn = Me
        System.Windows.Forms.Application.EnableVisualStyles()
        ' InitializeControls builds the collections that BeginInitialization, EndInitialization
        ' and OnShutdown call into, and those calls rely on the collections having been assigned.
        Me.InitializeCachedData()
        Me.InitializeControls()
        Me.InitializeComponents()
        Me.InitializeData()
    End Sub

    <GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never)>
    Protected Overrides Sub FinishInitialization()
        ' OnStartup raises the Startup event, which runs ThisAddIN_Startup below.
        Me.OnStartup()
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Protected Overrides Sub InitializeDataBindings()
        ' BindToData is empty, so this bracket only puts the add-in and its two collections
        ' through their BeginInit and EndInit calls.
        Me.BeginInitialization()
        Me.BindToData()
        Me.EndInitialization()
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Private Sub InitializeCachedData()
        ' With no data host there is nothing cached; with a host, data is filled only once its
        ' cache has been initialized.
        If Me.DataHost Is Nothing Then
            Return
        End If
        If Me.DataHost.IsCacheInitialized Then
            Me.DataHost.FillCachedData(Me)
        End If
    End Sub

    <EditorBrowsable(EditorBrowsableState.Never), DebuggerNonUserCode(), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Private Sub InitializeData()
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Private Sub BindToData()
    End Sub

    <EditorBrowsable(EditorBrowsableState.Advanced), DebuggerNonUserCode()>
    Private Sub StartCaching(ByVal MemberName As String)
        ' Unlike InitializeCachedData, this helper and the two below do not check DataHost for
        ' Nothing, so they assume a host exists.
        Me.DataHost.StartCaching(Me, MemberName)
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Advanced)>
    Private Sub StopCaching(ByVal MemberName As String)
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <EditorBrowsable(EditorBrowsableState.Advanced), DebuggerNonUserCode()>
    Private Function IsCached(ByVal MemberName As String) As Boolean
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), EditorBrowsable(EditorBrowsableState.Never), DebuggerNonUserCode()>
    Private Sub BeginInitialization()
        Me.BeginInit()
        Me.CustomTaskPanes.BeginInit()
        Me.VstoSmartTags.BeginInit()
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Private Sub EndInitialization()
        ' Initialization is ended in the reverse order from BeginInitialization.
        Me.VstoSmartTags.EndInit()
        Me.CustomTaskPanes.EndInit()
        Me.EndInit()
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Private Sub InitializeControls()
        ' Both collections are created through Globals.Factory, which the constructor must already
        ' have set.
        Me.CustomTaskPanes = Globals.Factory.CreateCustomTaskPaneCollection(Nothing, Nothing, "CustomTaskPanes", "CustomTaskPanes", Me)
        Me.VstoSmartTags = Globals.Factory.CreateSmartTagCollection(Nothing, Nothing, "VstoSmartTags", "VstoSmartTags", Me)
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Never), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0")>
    Private Sub InitializeComponents()
    End Sub

    <DebuggerNonUserCode(), EditorBrowsable(EditorBrowsableState.Advanced)>
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    <DebuggerNonUserCode(), GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), EditorBrowsable(EditorBrowsableState.Never)>
    Protected Overrides Sub OnShutdown()
        ' The collections are disposed before the base class shuts down.
        Me.VstoSmartTags.Dispose()
        Me.CustomTaskPanes.Dispose()
        MyBase.OnShutdown()
    End Sub

    Private Sub ThisAddIN_Startup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Startup
        
        ' The three checks run in order inside one Try, so an exception in setFBVersion also skips
        ' the trial check and the registration check.
        Try

            'Checking if Version info in Application setting matches the installer version for updating purposes (see code in the module)
            StartUpModule.setFBVersion()
            
            'Checks if Formula Builder Trial is being used and sees if it has expired (see code in the module)
            StartUpModule.TrialVersionCheck()
            
            'Registration and buy now check
            OtherMacros.regnowBuyNow()


        Catch

            'Not going to do anything here with the errors

        End Try
  
    End Sub

    Private Sub ThisAddIn_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

    End Sub

    'Before document close event
    Private Sub ThisAddin_BeforeDocumentClose(ByVal Doc As Word.Document, ByRef Cancel As Boolean) Handles Application.DocumentBeforeClose
        Try

            'If the Formula Window is open it closes the window
            If MenuAction.FRTFormOpened = True Then
                myFormLibrary.FRTActiveForm.Close()
            End If

            'If the myBookmarkForm is not closed it will close the form
            If myFormLibrary.myBookmarkForm IsNot Nothing Then
                myFormLibrary.myBookmarkForm.Close()
                ' Clearing the reference means the next close event sees no bookmark form and does
                ' not try to close it again.
                myFormLibrary.myBookmarkForm = Nothing
            End If


         Catch ex As Exception
            ' Cancel is never set, so the document closes even after an error.
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    'Print Event
    Private Sub ThisAddin_DocumentBeforePrint(ByVal Doc As Word.Document, ByRef Cancel As Boolean) Handles Application.DocumentBeforePrint

        Try

            'If the RE_Q_PR setting is false then exit
            If My.Settings.RE_Q_PR = False Then
                Exit Sub
            Else

                'If the setting is true then call the LaunchFormulaRecalc function in the MenuAction Module
                MenuAction.LaunchFormulaRecalc()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try

    End Sub

    'Save As Event
    Private Sub ThisAddin_DocumentBeforeSave(ByVal Doc As Word.Document, ByRef SaveAsUI As Boolean, ByRef Cancel As Boolean) Handles Application.DocumentBeforeSave

        Try

            'If the RE_Q_SV setting is false then exit
            If My.Settings.RE_Q_SV = False Then
                Exit Sub
            Else
                'If the setting is true then call the LaunchFormulaRecalc function in the MenuAction Module
                MenuAction.LaunchFormulaRecalc()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

End Class

<GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "10.0.0.0"), DebuggerNonUserCode()>
Friend NotInheritable Class Globals

    ''' <summary>
    ''' Shared backing fields hold one add-in, one factory and one ribbon collection for the whole
    ''' process.
    ''' </summary>
    Private Shared _ThisAddIn As ThisAddIn
    Private Shared _factory As ApplicationFactory
    Private Shared _ThisRibbonCollection As ThisRibbonCollection

    ''' <summary>
    ''' The private constructor means Globals is used only through its shared members.
    ''' </summary>
    Private Sub New()
        MyBase.New()
    End Sub

    Friend Shared Property ThisAddIn() As ThisAddIn
        Get
            Return _ThisAddIn
        End Get
        Set(ByVal value As ThisAddIn)
            ' The first assignment wins, and any later one throws NotSupportedException, which
            ' keeps the instance fixed for the life of the add-in.
            If _ThisAddIn Is Nothing Then
                _ThisAddIn = value
            Else
                Throw New System.NotSupportedException()
            End If
        End Set
    End Property

    Friend Shared Property Factory() As ApplicationFactory
        Get
            Return _factory
        End Get
        Set(ByVal value As ApplicationFactory)
            ' The factory follows the same rule: it can be set once, and a second assignment
            ' throws.
            If _factory Is Nothing Then
                _factory = value
            Else
                Throw New System.NotSupportedException()
            End If
        End Set
    End Property

    Friend Shared ReadOnly Property Ribbons() As ThisRibbonCollection
        Get
            ' The ribbon collection is built on first access from _factory, so reading Ribbons
            ' before Factory is set throws a NullReferenceException.
            If _ThisRibbonCollection Is Nothing Then
                _ThisRibbonCollection = New ThisRibbonCollection(_factory.GetRibbonFactory())
            End If
            Return _ThisRibbonCollection
        End Get
    End Property

End Class
