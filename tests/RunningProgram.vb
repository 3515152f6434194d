Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program through its entry point, as `mono ZalveRen.exe` does, on a thread of its own,
''' in a fresh copy of the sample add-on folder (stubs/scenery) as the current folder. Everything
''' that touches a form runs on the program's thread through Invoke.
''' </summary>
Public NotInheritable Class RunningProgram
    Implements IDisposable

    Public Shared ReadOnly Sample As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/scenery"))
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "zalveren-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Main As Form
    Public ReadOnly Thread As Thread

    Public Sub New()
        Directory.CreateDirectory(Folder)
        For Each f In Directory.GetFiles(Sample)
            File.Copy(f, Path.Combine(Folder, Path.GetFileName(f)))
        Next
        Environment.CurrentDirectory = Folder
        Thread = New Thread(Sub() GetType(ZalveRen.Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        Thread.SetApartmentState(ApartmentState.STA)
        Thread.Start()
        Main = Until(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "Form1" AndAlso f.Visible))
    End Sub

    Public Shared Function Until(Of T)(value As Func(Of T)) As T
        Dim deadline = DateTime.Now.AddSeconds(15)
        Do
            Dim v = value()
            If Not Equals(v, Nothing) AndAlso Not Equals(v, False) Then Return v
            If DateTime.Now > deadline Then Throw New TimeoutException()
            Thread.Sleep(50)
        Loop
    End Function

    Public Function Ui(Of T)(f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Public Sub Ui(a As Action)
        Main.Invoke(a)
    End Sub

    ''' <summary>Clicks the chooser's button for the selector named, and returns that selector.</summary>
    Public Function Open(selector As String) As Form
        Click(Main, If(selector = "Form4", "Button1", "Button2"))
        Return Ui(Function() Application.OpenForms.Cast(Of Form).Last(Function(f) f.Name = selector))
    End Function

    Public Sub Click(form As Form, button As String)
        Ui(Sub() CType(form.Controls(button), Button).PerformClick())
    End Sub

    ''' <summary>Raises a protected On… event method of a control, as a mouse press on it does.</summary>
    Public Sub Raise(control As Control, method As String, e As EventArgs)
        Ui(Sub() control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e}))
    End Sub

    ''' <summary>
    ''' Clicks a button that shows a message box; closes the box and returns its text, which Mono's
    ''' MessageBoxForm keeps in msgbox_text.
    ''' </summary>
    Public Function Message(form As Form, button As String) As String
        Dim click = Main.BeginInvoke(Sub() CType(form.Controls(button), Button).PerformClick())
        Dim box = Until(Function() Ui(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")))
        Dim text = Ui(Function() box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
        Ui(Sub() box.Close())
        Main.EndInvoke(click)
        Return text
    End Function

    Public Function List(form As Form, name As String) As String()
        Return Ui(Function() CType(form.Controls(name), ListBox).Items.Cast(Of String).ToArray())
    End Function

    Public Sub [Select](form As Form, name As String, ParamArray ids As String())
        Ui(Sub()
               Dim box = CType(form.Controls(name), ListBox)
               For Each id In ids
                   box.SetSelected(box.Items.IndexOf(id), True)
               Next
           End Sub)
    End Sub

    ''' <summary>The size of the picture on show, to tell the sample's blank maps apart.</summary>
    Public Function Picture(form As Form) As Size
        Return Ui(Function() CType(form.Controls("PictureBox1"), PictureBox).Image.Size)
    End Function

    Public Function SizeOf(file As String) As Size
        Using image = System.Drawing.Image.FromFile(Path.Combine(Folder, file))
            Return image.Size
        End Using
    End Function

    Public Function Disk(pattern As String) As String()
        Return Directory.GetFiles(Folder, pattern).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Thread.IsAlive Then Ui(Sub() Application.Exit())
        Thread.Join(15000)
        Directory.Delete(Folder, True)
    End Sub
End Class
