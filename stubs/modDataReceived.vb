''' <summary>
''' Stand-in for the serial driver's DataReceived event, which Mono's SerialPort never raises.
''' Runs the program whose path is its argument (LineMon.exe) in an AppDomain named after that
''' file's name, so that its window title, capture file name and settings folder stay those of the
''' plain start, and raises DataReceived on each open SerialPort of its forms where bytes wait.
''' </summary>
Module modDataReceived

    Sub Main(ByVal args() As String)

        Dim Domain As AppDomain = AppDomain.CreateDomain(IO.Path.GetFileName(args(0)))
        ' The watch thread starts in the program's domain, where its forms are.
        Domain.DoCallBack(AddressOf StartWatch)
        Domain.ExecuteAssembly(args(0))

    End Sub

    Private Sub StartWatch()

        Dim t As New Threading.Thread(AddressOf Watch)
        t.IsBackground = True
        t.Start()

    End Sub

    ''' <summary>
    ''' A few times a second, raises DataReceived through Mono's internal
    ''' SerialPort.OnDataReceived on each open port of a form's fields that has bytes to read.
    ''' </summary>
    Private Sub Watch()

        Const cFlags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim Args As Object = Activator.CreateInstance(GetType(IO.Ports.SerialDataReceivedEventArgs), cFlags, Nothing, {IO.Ports.SerialData.Chars}, Nothing)
        Dim OnDataReceived As Reflection.MethodInfo = GetType(IO.Ports.SerialPort).GetMethod("OnDataReceived", cFlags, Nothing, {Args.GetType}, Nothing)

        Do
            Threading.Thread.Sleep(200)
            Try
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                    For Each fi As Reflection.FieldInfo In f.GetType.GetFields(cFlags)
                        If fi.FieldType IsNot GetType(IO.Ports.SerialPort) Then Continue For
                        Dim Port As IO.Ports.SerialPort = fi.GetValue(f)
                        If Port IsNot Nothing AndAlso Port.IsOpen AndAlso Port.BytesToRead > 0 Then
                            OnDataReceived.Invoke(Port, {Args})
                        End If
                    Next
                Next
            Catch ex As Exception
                ' A form or port that is closing meanwhile: tried again next time.
            End Try
        Loop

    End Sub

End Module
