Imports System.Threading
Imports Microsoft.Office.Interop.Word

''' <summary>
''' Loads the program once, as WordHost does, on one thread that runs its windows (as Word's
''' does), and lets the tests use it as a user would: open a document, select cells, click ribbon
''' controls, answer message boxes and forms, read the document back.
''' </summary>
Public Module Host
    Private uiThread As Thread
    Private invoker As Form
    Private started As Exception
    Public App As ApplicationClass
    Public AddIn As Microsoft.Office.Tools.AddInBase

    ''' <summary>Message boxes seen since the last Reset: "title: text".</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Given a message box's text, the button to press (Nothing: OK or Yes).</summary>
    Public Answer As Func(Of String, String)
    ''' <summary>Called once for each other form opened modally, to fill it in and close it.</summary>
    Public OnDialog As Action(Of Form)
    Private ReadOnly handled As New HashSet(Of Form)

    ''' <summary>Registry key the installer fills (edition, install date and folder).</summary>
    Public Const ProductKey As String = "HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\Formula Builder for Microsoft Word"
    ''' <summary>Where the vendor's store records the buy address.</summary>
    Public Const VendorKey As String = "HKEY_LOCAL_MACHINE\Software\Digital River\SoftwarePassport\Sample Vendor Inc\Formula Builder for Microsoft Word\0"
    ''' <summary>The desktop here opens no web page, but it runs a program: the buy address and the
    ''' help file the tests install are small programs that record each opening in Opened.</summary>
    Public ReadOnly Desktop As String = IO.Path.Combine(IO.Path.GetTempPath(), "FormulaBuilderTests" & Process.GetCurrentProcess().Id)
    Public ReadOnly BuyPage As String = IO.Path.Combine(Desktop, "buy")
    Public ReadOnly Opened As String = IO.Path.Combine(Desktop, "opened")
    ''' <summary>The forms open right after the start.</summary>
    Public ReadOnly StartupForms As New List(Of String)

    Public Sub Start()
        SyncLock GetType(Host)
            If uiThread IsNot Nothing Then Return
            Dim ready As New ManualResetEvent(False)
            uiThread = New Thread(
                Sub()
                    Try
                        invoker = New Form With {.ShowInTaskbar = False}
                        Dim unused = invoker.Handle
                        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                        AddHandler timer.Tick, AddressOf AnswerOpenDialogs
                        timer.Start()
                        ' What the installer writes; the licence check itself is untouched.
                        Microsoft.Win32.Registry.SetValue(ProductKey, "Edition", "Accounting")
                        Microsoft.Win32.Registry.SetValue(ProductKey, "InstallDate", Date.Today.AddDays(-3).ToShortDateString())
                        Microsoft.Win32.Registry.SetValue(ProductKey, "InstallPath", Desktop)
                        Microsoft.Win32.Registry.SetValue(VendorKey, "BuyURL", BuyPage)
                        Page(BuyPage)
                        Page(IO.Path.Combine(Desktop, "Common", "FRT_Accounting_Edition.chm"))
                        App = New ApplicationClass()
                        App.OpenDocument("")
                        AddIn = WordHost.Loader.Start(App)
                        StartupForms.AddRange(System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name))
                    Catch ex As Exception
                        started = ex
                    End Try
                    ready.Set()
                    System.Windows.Forms.Application.Run()
                End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
            ready.WaitOne()
            If started IsNot Nothing Then Throw New Exception("The program did not start", started)
        End SyncLock
    End Sub

    Private Sub Page(path As String)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllText(path, "#!/bin/sh" & vbLf & "echo ""$0"" >> '" & Opened & "'" & vbLf)
        Process.Start("chmod", "+x '" & path & "'").WaitForExit()
    End Sub

    ''' <summary>Runs an action on the program's thread and waits for it.</summary>
    Public Sub Run(action As Action)
        Start()
        Dim failure As Exception = Nothing
        invoker.Invoke(New MethodInvoker(
            Sub()
                Try
                    action()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = f())
        Return result
    End Function

    ''' <summary>A fresh document from the WordHost text form; answers and messages reset.</summary>
    Public Function Open(text As String) As Document
        Messages.Clear()
        Answer = Nothing
        OnDialog = Nothing
        Return Run(Function()
                       CloseForms()
                       Return App.OpenDocument(text.Replace("|", vbTab))
                   End Function)
    End Function

    Public Function Doc() As Document
        Return App.ActiveDocument
    End Function

    Public Function Sel() As SelectionClass
        Return CType(App.Selection, SelectionClass)
    End Function

    ''' <summary>Clicks (or, for drop-downs and boxes, chooses or types in) a ribbon control.</summary>
    Public Sub Click(name As String)
        Run(Sub() CallByName(WordHost.Loader.Control(name), "PerformClick", CallType.Method))
    End Sub

    ''' <summary>Cell text without the end-of-cell mark.</summary>
    Public Function CellText(row As Integer, column As Integer, Optional table As Integer = 1) As String
        Return Run(Function()
                       Dim t = Doc().Tables(table).Cell(row, column).Range.Text
                       Return t.Substring(0, t.Length - 2)
                   End Function)
    End Function

    ''' <summary>The code of the single field in a cell, or Nothing.</summary>
    Public Function CellCode(row As Integer, column As Integer, Optional table As Integer = 1) As String
        Return Run(Function()
                       Dim f = Doc().Tables(table).Cell(row, column).Range.Fields
                       If f.Count = 0 Then Return Nothing
                       Return f(1).Code.Text.Trim()
                   End Function)
    End Function

    ''' <summary>The open form of a type, by its class name, or Nothing.</summary>
    Public Function OpenForm(typeName As String) As Form
        Return Run(Function() System.Windows.Forms.Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = typeName))
    End Function

    ''' <summary>A control of a form, by its name (searching child controls).</summary>
    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True).FirstOrDefault(), T)
    End Function

    ''' <summary>Clicks a button of a form (Krypton buttons are WinForms buttons here).</summary>
    Public Sub Press(form As Form, buttonName As String)
        Run(Sub() Find(Of Button)(form, buttonName).PerformClick())
    End Sub

    Public Sub CloseForms()
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            If f IsNot invoker Then f.Close()
        Next
    End Sub

    Private Sub AnswerOpenDialogs(sender As Object, e As EventArgs)
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            If f Is invoker OrElse Not f.Modal OrElse handled.Contains(f) Then Continue For
            handled.Add(f)
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                Messages.Add(f.Text & ": " & text)
                Dim choice = If(Answer Is Nothing, Nothing, Answer(text))
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = If(choice, "OK"))
                If b Is Nothing AndAlso choice Is Nothing Then b = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = "Yes")
                If b Is Nothing Then b = buttons.First()
                b.PerformClick()
            ElseIf OnDialog IsNot Nothing Then
                Dim handler = OnDialog
                invoker.BeginInvoke(New MethodInvoker(Sub() handler(f)))
            End If
        Next
    End Sub
End Module
