Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program, started as its start does it (My.Application.Run) on a thread of its own that runs
''' its message loop, beside the stand-in that stubs/ss7012.sh serves at SS7012_PORT. Tests reach
''' its Form1, the default instance, through Invoke.
''' </summary>
Public Module App
    Public ReadOnly Port As String = Environment.GetEnvironmentVariable("SS7012_PORT")
    Public ReadOnly Form As Form1 = Start()

    Private Function Start() As Form1
        Dim ui As New Thread(Sub() SS7012SampleSoftware.My.MyProject.Application.Run(New String() {}))
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Do Until Application.OpenForms("Form1") IsNot Nothing AndAlso Application.OpenForms("Form1").IsHandleCreated
            Thread.Sleep(100)
        Loop
        Return CType(Application.OpenForms("Form1"), Form1)
    End Function

    Public Function Ui(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    Public Sub Ui(ByVal a As Action)
        Form.Invoke(a)
    End Sub

    ''' <summary>
    ''' Clicks without waiting, as a click may open a modal box.
    ''' </summary>
    Public Sub Click(ByVal b As Button)
        Form.BeginInvoke(New Action(AddressOf b.PerformClick))
    End Sub

    ''' <summary>
    ''' Waits up to 5 s for f to hold on the program's thread.
    ''' </summary>
    Public Function Until(ByVal f As Func(Of Boolean)) As Boolean
        Dim limit As DateTime = Now.AddSeconds(5)
        Do Until Ui(f)
            If Now > limit Then Return False
            Thread.Sleep(50)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Waits for the box captioned caption that the program shows, then does act to it on the
    ''' program's thread; False when none shows.
    ''' </summary>
    Public Function Answer(ByVal caption As String, ByVal act As Action(Of Form)) As Boolean
        Return Until(Function()
                         Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = caption)
                         If box IsNot Nothing Then act(box)
                         Return box IsNot Nothing
                     End Function)
    End Function

    Public Function ErrorShown() As Boolean
        Return Answer("Error", Sub(box) box.Close())
    End Function

    Public Sub Connect()
        If Not Ui(Function() Form.SerialPort1.IsOpen) Then
            Ui(Sub() Form.ComboBox1.Text = Port)
            Click(Form.Button1)
        End If
        Assert.True(Until(Function() Form.Timer2.Enabled))
    End Sub

    ''' <summary>
    ''' Sends cmd as a user does, through TextBox1 and Send.
    ''' </summary>
    Public Sub Send(ByVal cmd As String)
        Ui(Sub() Form.TextBox1.Text = cmd)
        Click(Form.Button21)
    End Sub

    ''' <summary>
    ''' The last line of a log box.
    ''' </summary>
    Public Function LastLine(ByVal box As RichTextBox) As String
        Return box.Text.TrimEnd(ControlChars.Lf).Split(ControlChars.Lf).Last()
    End Function
End Module
