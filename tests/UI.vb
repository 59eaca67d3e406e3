Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' form code on one UI thread for the whole run, as the program keeps its forms
''' on one thread, and answers the modal dialogs that the code opens.
''' </summary>
Friend Module UI
    Private Pump As Form
    Private ReadOnly StartLock As New Object

    ''' <summary>
    ''' Runs Action on the UI thread; its exception fails the test.
    ''' </summary>
    Public Sub Run(ByVal Action As Action)
        SyncLock StartLock
            If Pump Is Nothing Then
                Dim Ready As New ManualResetEvent(False)
                Dim Worker As New Thread(Sub()
                                             Pump = New Form
                                             Pump.CreateControl()
                                             Dim Created As IntPtr = Pump.Handle
                                             Ready.Set()
                                             Application.Run()
                                         End Sub)
                Worker.SetApartmentState(ApartmentState.STA)
                Worker.IsBackground = True
                Worker.Start()
                Ready.WaitOne()
                ' Ends the message loop before the runner exits, instead of aborting it mid-paint.
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                                    Pump.BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
                                                                    Worker.Join(2000)
                                                                End Sub
            End If
        End SyncLock
        Dim Failure As Exception = Nothing
        Pump.Invoke(New MethodInvoker(Sub()
                                          Try
                                              Action()
                                          Catch ex As Exception
                                              Failure = ex
                                          End Try
                                      End Sub))
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString, Failure)
    End Sub

    ''' <summary>
    ''' Processes window messages until Condition holds or Milliseconds pass; returns Condition.
    ''' </summary>
    Public Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Milliseconds As Integer = 3000) As Boolean
        Dim Deadline As Date = Date.Now.AddMilliseconds(Milliseconds)
        Do Until Condition() OrElse Date.Now > Deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return Condition()
    End Function

    ''' <summary>
    ''' Processes window messages for Milliseconds, so that timers tick.
    ''' </summary>
    Public Sub Wait(ByVal Milliseconds As Integer)
        WaitFor(Function() False, Milliseconds)
    End Sub

    'Dialogs answered by a running Answer, which nested calls leave alone
    Private ReadOnly Answered As New List(Of Form)

    ''' <summary>
    ''' Runs Action and answers the first modal dialog it opens (MsgBox, InputBox, ShowDialog): Act
    ''' handles the dialog when given, else Input is typed into its text box and it closes with
    ''' Result. Returns the dialog's message (a form's title), or Nothing when none opened. A file
    ''' dialog gets Input as its file name (OK presses its Open or Save button) and its message is
    ''' "title: filter"; a folder dialog gets Input as its folder. A dialog already answered is left
    ''' alone, so nested calls answer successive dialogs.
    ''' </summary>
    Public Function Answer(ByVal Result As DialogResult, ByVal Action As Action, Optional ByVal Input As String = Nothing, Optional ByVal Act As Action(Of Form) = Nothing) As String
        Dim Said As String = Nothing
        Dim Known As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim Watch As New System.Windows.Forms.Timer
        Watch.Interval = 50
        AddHandler Watch.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms.Cast(Of Form).ToArray
                                       If Open.Modal AndAlso Not Known.Contains(Open) AndAlso Not Answered.Contains(Open) Then
                                           Watch.Stop()
                                           Answered.Add(Open)
                                           Dim Text As FieldInfo = Open.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                           Said = If(Text Is Nothing, Open.Text, CStr(Text.GetValue(Open)))
                                           If Act IsNot Nothing Then Act(Open) : Exit For
                                           ' Mono's file and folder dialogs are forms that keep their dialog in "owner".
                                           Dim Owner As FieldInfo = Open.GetType.GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
                                           Dim Dialog As Object = If(Owner Is Nothing, Nothing, Owner.GetValue(Open))
                                           If TypeOf Dialog Is FileDialog Then
                                               Said &= ": " & CType(Dialog, FileDialog).Filter
                                               If Input IsNot Nothing Then Open.Controls.OfType(Of ComboBox).First(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown).Text = Input
                                               If Result = DialogResult.OK Then Open.AcceptButton.PerformClick() : Exit For
                                           ElseIf TypeOf Dialog Is FolderBrowserDialog Then
                                               If Input IsNot Nothing Then CType(Dialog, FolderBrowserDialog).SelectedPath = Input
                                           ElseIf Input IsNot Nothing Then
                                               Open.Controls.OfType(Of TextBox).First.Text = Input
                                           End If
                                           Open.DialogResult = Result
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Watch.Start()
        Try
            Action()
        Finally
            Watch.Stop()
            Answered.RemoveAll(Function(Open) Not Known.Contains(Open))
        End Try
        Return Said
    End Function

    ''' <summary>
    ''' Calls a member that the form keeps private, such as an event handler.
    ''' </summary>
    Public Function Invoke(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Arguments() As Object) As Object
        Return Target.GetType.GetMethod(Name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(Target, Arguments)
    End Function

    ''' <summary>
    ''' Reads a field or property that the form keeps private.
    ''' </summary>
    Public Function Member(ByVal Target As Object, ByVal Name As String) As Object
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim Prop As PropertyInfo = Target.GetType.GetProperty(Name, Flags)
        If Prop IsNot Nothing Then Return Prop.GetValue(Target, Nothing)
        Return Target.GetType.GetField(Name, Flags).GetValue(Target)
    End Function

    ''' <summary>
    ''' A folder of its own for a test's files, written as the program writes paths (with "\").
    ''' </summary>
    Public Function TestFolder(ByVal Name As String) As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, "jamp-tests", Name)
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(Folder)
        Return Folder.Replace("/", "\")
    End Function

    ''' <summary>
    ''' Writes a silent 16-bit 8 kHz mono WAV file of the given length and returns its path.
    ''' </summary>
    Public Function MakeWav(ByVal Folder As String, ByVal Name As String, ByVal Seconds As Double) As String
        Dim Path As String = Folder & "\" & Name
        Dim DataSize As Integer = CInt(16000 * Seconds)
        Using Writer As New IO.BinaryWriter(IO.File.Create(Path))
            Writer.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
            Writer.Write(36 + DataSize)
            Writer.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            Writer.Write(16)
            Writer.Write(CShort(1))
            Writer.Write(CShort(1))
            Writer.Write(8000)
            Writer.Write(16000)
            Writer.Write(CShort(2))
            Writer.Write(CShort(16))
            Writer.Write(Text.Encoding.ASCII.GetBytes("data"))
            Writer.Write(DataSize)
            Writer.Write(New Byte(DataSize - 1) {})
        End Using
        Return Path
    End Function
End Module
