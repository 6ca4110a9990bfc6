Imports System.Threading

''' <summary>
''' Starts the program's main window the way the program does (its default instance, in its own
''' message loop on its own thread) and runs test steps on that thread.
''' </summary>
Friend Module TestProgram

    Private Window As mDACS.MainForm

    Function MainWindow() As mDACS.MainForm
        If Window Is Nothing Then
            Dim Ready As New ManualResetEvent(False)
            Dim UiThread As New Thread(
                Sub()
                    mDACS.My.Settings.PortName = ""
                    Window = mDACS.My.MyProject.Forms.MainForm
                    AddHandler Window.Shown, Sub() Ready.Set()
                    Application.Run(Window)
                End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
            Ready.WaitOne()
        End If
        Return Window
    End Function

    Sub Ui(action As Action)
        MainWindow().Invoke(action)
    End Sub

    Function Ui(Of T)(action As Func(Of T)) As T
        Return CType(MainWindow().Invoke(action), T)
    End Function

    ''' <summary>Waits until condition holds, failing after the given seconds.</summary>
    Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim Deadline = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            Assert.True(DateTime.Now < Deadline, "timed out")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>A user's click on a control (a check box toggles first).</summary>
    Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>The items of a flight in the altimeter stand-in's sample data (first word of each line).</summary>
    Function SampleFlight(name As String) As List(Of Short)
        Dim Path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "Altimeter", "data", name)
        Return IO.File.ReadAllLines(Path).Where(Function(Line) Line.Trim() <> "" AndAlso Not Line.StartsWith("#")).
            Select(Function(Line) CShort(Line.Split()(0))).ToList()
    End Function

    ''' <summary>A BinaryFormatter with one of the main window's file binders, as its file loads use it.</summary>
    Function FileFormatter(BinderName As String) As Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim Binder = GetType(mDACS.MainForm).GetNestedType(BinderName, Reflection.BindingFlags.NonPublic)
        Return New Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = CType(Activator.CreateInstance(Binder, True), Runtime.Serialization.SerializationBinder)}
    End Function

    ''' <summary>Runs action on the window's thread, answers each modal dialog it opens with OK and returns their messages.</summary>
    Function Answering(action As Action, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim Messages As New List(Of String)
        Dim Running As IAsyncResult = MainWindow().BeginInvoke(action)
        While Not Running.IsCompleted
            Thread.Sleep(100)
            Ui(Sub()
                   For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                       If Dialog Is Window OrElse Not Dialog.Modal Then Continue For
                       Dim Message = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       Messages.Add(Dialog.Text & ": " & If(Message Is Nothing, "", CStr(Message.GetValue(Dialog))))
                       Dialog.DialogResult = answer
                   Next
               End Sub)
        End While
        MainWindow().EndInvoke(Running)
        Return Messages
    End Function

End Module
