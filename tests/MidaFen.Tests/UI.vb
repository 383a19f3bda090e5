Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test steps on one Windows Forms thread, logs in through the program's Login window, and
''' answers the program's message boxes as a user would.
''' </summary>
Public Module UI
    Private Pump As Form

    ''' <summary>
    ''' Runs the step on the forms thread and waits for it; its exception fails the test.
    ''' </summary>
    Public Sub Run(ByVal Stepping As Action)
        If Pump Is Nothing Then
            Dim Ready As New ManualResetEvent(False)
            Dim Thread As New Thread(Sub()
                                         Pump = New Form With {.ShowInTaskbar = False}
                                         Dim Handle As IntPtr = Pump.Handle
                                         Ready.Set()
                                         Application.Run()
                                     End Sub)
            Thread.SetApartmentState(ApartmentState.STA)
            Thread.IsBackground = True
            Thread.Start()
            Ready.WaitOne()
        End If
        Dim Failure As Exception = Nothing
        Pump.Invoke(New MethodInvoker(Sub()
                                          Try
                                              Stepping()
                                          Catch ex As Exception
                                              Failure = ex
                                          End Try
                                      End Sub))
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Does the step, answering each message box it shows with the reply; gives their texts.
    ''' </summary>
    Public Function Answer(ByVal Stepping As Action, Optional ByVal Reply As DialogResult = DialogResult.OK) As List(Of String)
        Dim Texts As New List(Of String)
        Dim BoxType As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm")
        Dim Timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Timer.Tick, Sub()
                                   For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If BoxType.IsInstanceOfType(Box) AndAlso Box.Visible Then
                                           Texts.Add(CStr(BoxType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)))
                                           Box.DialogResult = Reply
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        Try
            Stepping()
        Finally
            Timer.Dispose()
        End Try
        Return Texts
    End Function

    ''' <summary>
    ''' A new MainForm, shown and logged in through its Login window.
    ''' </summary>
    Public Function LoggedIn(Optional ByVal User As String = "admin", Optional ByVal Pass As String = "admin123") As MainForm
        Dim Main As New MainForm
        AuthenStatus = False
        Main.Show()
        Main.frmLogin.UserTbx.Text = User
        Main.frmLogin.PassTbx.Text = Pass
        Main.frmLogin.OKBtn.PerformClick()
        Return Main
    End Function

    ''' <summary>
    ''' The first value that the query gives in the stand-in database.
    ''' </summary>
    Public Function Db(ByVal Sql As String) As Object
        Using Connection As New Npgsql.NpgsqlConnection("Host=localhost;Database=AlviRex;Username=sa")
            Connection.Open()
            Return New Npgsql.NpgsqlCommand(Sql, Connection).ExecuteScalar()
        End Using
    End Function
End Module
