Imports System.Threading

''' <summary>
''' The program, started as its start does it (My.Application.Run) on a thread of its own that runs
''' its message loop, connected to the stand-in that stubs/ss7012.sh serves at SS7012_PORT. Tests
''' reach its Form1, the default instance, through Invoke.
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

    ''' <summary>
    ''' Runs f on the program's thread and returns its result.
    ''' </summary>
    Public Function Ui(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Form.Invoke(f), T)
    End Function

    Public Sub Ui(ByVal a As Action)
        Form.Invoke(a)
    End Sub
End Module
