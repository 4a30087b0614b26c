Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests need to drive the programs' forms as a user would.</summary>
Public Module Ui
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.FlattenHierarchy

    ''' <summary>Calls a (private) method, such as an event handler, of an object or type.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Dim type As Type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim method As MethodInfo = type.GetMethods(Flags).First(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length)
        Try
            Return method.Invoke(If(TypeOf target Is Type, Nothing, target), args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Throw
        End Try
    End Function

    Public Function GetField(ByVal target As Object, ByVal name As String) As Object
        Dim type As Type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Return type.GetField(name, Flags).GetValue(If(TypeOf target Is Type, Nothing, target))
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        Dim type As Type = If(TypeOf target Is Type, DirectCast(target, Type), target.GetType())
        Dim field As FieldInfo = type.GetField(name, Flags)
        field.SetValue(If(TypeOf target Is Type, Nothing, target), Convert.ChangeType(value, field.FieldType))
    End Sub

    ''' <summary>Lets the message loop run for a while, so that timers tick and windows paint.</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 200)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub

    ''' <summary>Lets the message loop run until the condition holds (or ten seconds pass).</summary>
    Public Sub PumpUntil(ByVal condition As Func(Of Boolean))
        Dim until As Date = Date.Now.AddSeconds(10)
        While Not condition() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Runs an action that opens modal windows (message boxes, dialogs) and answers each of them
    ''' with the given function as it appears; gives the texts of the windows that were answered.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal answer As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not known.Contains(f) AndAlso f.Visible AndAlso f.Modal Then
                                           known.Add(f)
                                           seen.Add(f.Text & "|" & String.Join("|", AllTexts(f)))
                                           Dim target As Form = f
                                           f.BeginInvoke(New MethodInvoker(Sub() answer(target)))
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Closes a modal window as its Cancel or close box would.</summary>
    Public ReadOnly Dismiss As Action(Of Form) = Sub(f) f.Close()

    ''' <summary>Answers a modal window with the given button text.</summary>
    Public Function Press(ByVal buttonText As String) As Action(Of Form)
        Return Sub(f)
                   Dim b As Button = AllControls(f).OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = buttonText)
                   b.PerformClick()
               End Sub
    End Function

    ''' <summary>Answers a modal window with the first of the given buttons that it has; closes it when it has none.</summary>
    Public Function PressAny(ByVal ParamArray buttons() As String) As Action(Of Form)
        Return Sub(f)
                   Dim texts As List(Of String) = AllControls(f).Select(Function(c) c.Text.Replace("&", "")).ToList()
                   Dim button As String = buttons.FirstOrDefault(Function(b) texts.Contains(b))
                   If button Is Nothing Then f.Close() Else Press(button)(f)
               End Sub
    End Function

    Public Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each inner As Control In AllControls(c)
                Yield inner
            Next
        Next
    End Function

    ''' <summary>The texts on a window; Mono's message box draws its message instead of holding it in a control.</summary>
    Private Function AllTexts(ByVal f As Form) As IEnumerable(Of String)
        Dim message As FieldInfo = f.GetType().GetField("msgbox_text", Flags)
        Dim texts As IEnumerable(Of String) = AllControls(f).Select(Function(c) c.Text)
        If message IsNot Nothing Then texts = texts.Concat({CStr(message.GetValue(f))})
        Return texts.Where(Function(t) t <> "")
    End Function
End Module
