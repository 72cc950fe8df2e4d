' Stands in for Word and the VSTO loader: starts the add-in (part 001) against the Word stand-in and
' shows one window with its ribbon tab and the document (HostForm.vb).
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports Word = Microsoft.Office.Interop.Word

Public Module Loader

    Public Const AddInFile As String = "Formula_Builder_For_Microsoft_Word_2010.dll"

    Private _addIn As AddInBase
    Private _ribbons As IList(Of RibbonBase) = New List(Of RibbonBase)

    ''' <summary>The add-in Start created (Nothing before).</summary>
    Public ReadOnly Property AddIn As AddInBase
        Get
            Return _addIn
        End Get
    End Property

    ''' <summary>The ribbons the add-in declares, as created at its start.</summary>
    Public ReadOnly Property Ribbons As IList(Of RibbonBase)
        Get
            Return _ribbons
        End Get
    End Property

    ''' <summary>
    ''' Loads the add-in from the folder WordHost.exe sits in, constructs the class marked
    ''' StartupObject with the factory (holding app) and no service provider, and drives it as the
    ''' Office loader does (AddInBase.HostStartup: Initialize, ribbons, InitializeDataBindings,
    ''' FinishInitialization/Startup, each ribbon's Load). The add-in can be started once a process.
    ''' </summary>
    Public Function Start(app As Word.ApplicationClass) As AddInBase
        Dim dir = Path.GetDirectoryName(GetType(Loader).Assembly.Location)
        Dim asm = Assembly.LoadFrom(Path.Combine(dir, AddInFile))
        Dim types As Type()
        Try
            types = asm.GetTypes()
        Catch ex As ReflectionTypeLoadException
            types = ex.Types.Where(Function(x) x IsNot Nothing).ToArray()
        End Try
        Dim entry = types.FirstOrDefault(Function(x) x.IsDefined(GetType(StartupObjectAttribute), False))
        If entry Is Nothing Then Throw New InvalidOperationException("No class marked StartupObject in " & AddInFile & ".")
        Dim factory As New Microsoft.Office.Tools.Word.HostFactory(app)
        Try
            _addIn = CType(Activator.CreateInstance(entry, New Object() {factory, Nothing}), AddInBase)
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
        _ribbons = _addIn.HostStartup()
        Return _addIn
    End Function

    ''' <summary>Any ribbon control (tab, group, box, menu, split button, their items, drop-down
    ''' items) by its Name; Nothing if there is none.</summary>
    Public Function Control(name As String) As Object
        For Each rb In _ribbons
            For Each t In rb.Tabs
                Dim found = Find(t, name)
                If found IsNot Nothing Then Return found
            Next
        Next
        Return Nothing
    End Function

    Private Function Find(c As RibbonComponent, name As String) As RibbonComponent
        If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
        For Each child In Children(c)
            Dim found = Find(child, name)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Friend Function Children(c As RibbonComponent) As IEnumerable(Of RibbonComponent)
        If TypeOf c Is RibbonTab Then Return CType(c, RibbonTab).Groups
        If TypeOf c Is RibbonGroup Then Return CType(c, RibbonGroup).Items
        If TypeOf c Is RibbonBox Then Return CType(c, RibbonBox).Items
        If TypeOf c Is RibbonMenu Then Return CType(c, RibbonMenu).Items
        If TypeOf c Is RibbonSplitButton Then Return CType(c, RibbonSplitButton).Items
        If TypeOf c Is RibbonDropDown Then Return CType(c, RibbonDropDown).Items
        Return New RibbonComponent() {}
    End Function

    ''' <summary>WordHost [document file]: the document in the text form of DocumentClass.Load (or an
    ''' empty one), the add-in started, one window.</summary>
    <STAThread>
    Public Sub Main(args As String())
        System.Windows.Forms.Application.EnableVisualStyles()
        Dim file = If(args.Length > 0, args(0), Nothing)
        Dim app As New Word.ApplicationClass()
        If file IsNot Nothing AndAlso IO.File.Exists(file) Then app.OpenDocument(IO.File.ReadAllText(file))
        ' What the add-in's setup program records on installing it, where it has not run: the
        ' edition, the install day and folder. The licence check reads them and stays in force.
        Const key As String = "HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\Formula Builder for Microsoft Word"
        If Microsoft.Win32.Registry.GetValue(key, "InstallDate", Nothing) Is Nothing Then
            Microsoft.Win32.Registry.SetValue(key, "Edition", "Accounting")
            Microsoft.Win32.Registry.SetValue(key, "InstallDate", Date.Today.ToShortDateString())
            Microsoft.Win32.Registry.SetValue(key, "InstallPath", AppDomain.CurrentDomain.BaseDirectory)
        End If
        Try
            Start(app)
        Catch ex As Exception
            MessageBox.Show("The add-in could not be started:" & vbCrLf & ex.ToString(), "WordHost")
        End Try
        System.Windows.Forms.Application.Run(New HostForm(app, file))
    End Sub

End Module
