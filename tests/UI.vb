Imports System.Reflection
Imports System.Threading

''' <summary>
''' Test helpers. Each test runs on its own STA thread, so the forms' default instances
''' (My.Forms, one per thread) start fresh; modal boxes are answered from a timer.
''' </summary>
Module UI

    Public Sub RunUI(ByVal body As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    err = ex
                                Finally
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If TypeOf f Is HR820_SW.frmCAM Then CType(f, HR820_SW.frmCAM).CambioLinguaInCorso = True
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then Throw New Exception(err.ToString())
    End Sub

    ''' <summary>The main window as the program opens it: the default instance of frmCAM.</summary>
    Public Function MainWindow() As HR820_SW.frmCAM
        HR820_SW.frmCAM.CodiceLingua = 0
        Dim f = HR820_SW.My.MyProject.Forms.frmCAM
        f.Show()
        Pump(200)
        Return f
    End Function

    ''' <summary>Clicks a button or menu item and returns the window of type T that it opened.</summary>
    Public Function Opened(Of T As Form)(ByVal clicked As Object) As T
        clicked.PerformClick()
        Pump(300)
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Public Sub Pump(ByVal ms As Integer)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While sw.ElapsedMilliseconds < ms
    End Sub

    ''' <summary>Pumps events until the condition holds, or fails after the given time.</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 30000)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        Do Until condition()
            If sw.ElapsedMilliseconds > ms Then Throw New TimeoutException("condition not met in " & ms & " ms")
            Pump(20)
        Loop
    End Sub

    ''' <summary>
    ''' Answers the next modal boxes in turn. A step is a button caption ("Yes", "OK"), or
    ''' "text>Button" to type text into the box's text field first. Returns what each box said.
    ''' </summary>
    Public Function Answer(ByVal ParamArray steps() As String) As List(Of String)
        Dim said As New List(Of String)
        Dim todo As New Queue(Of String)(steps)
        Dim answered As New HashSet(Of Form)
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                If todo.Count = 0 Then tm.Stop()
                                If todo.Count = 0 OrElse f Is Nothing OrElse answered.Contains(f) Then Exit Sub
                                answered.Add(f)
                                Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                said.Add(If(fi Is Nothing, String.Join(" ", f.Controls.OfType(Of Label).Select(Function(l) l.Text)), CStr(fi.GetValue(f))))
                                Dim stepText = todo.Dequeue()
                                If stepText.Contains(">") Then
                                    Dim field = f.Controls.Cast(Of Control).First(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
                                    field.Text = stepText.Substring(0, stepText.LastIndexOf(">"))
                                    stepText = stepText.Substring(stepText.LastIndexOf(">") + 1)
                                End If
                                ' Clicked from the message loop, so that a box the click opens is answered too.
                                Dim button = f.Controls.OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = stepText)
                                f.BeginInvoke(New Action(AddressOf button.PerformClick))
                            End Sub
        tm.Start()
        Return said
    End Function

    ''' <summary>Runs xdotool, a real mouse or key action on the test's display, while the forms run.</summary>
    Public Sub Xdo(ByVal args As String)
        Dim p = Diagnostics.Process.Start("xdotool", args)
        Do Until p.HasExited
            Pump(20)
        Loop
        Pump(300)
    End Sub

    ''' <summary>
    ''' Presses keys on the focused control as the message loop hands them on (PreProcessMessage
    ''' and so ProcessCmdKey); Application.DoEvents under Mono leaves that step out.
    ''' </summary>
    Public Sub Press(ByVal form As Form, ByVal ParamArray keys() As Keys)
        For Each k In keys
            Dim focused = form.ActiveControl
            Do While TypeOf focused Is ContainerControl AndAlso CType(focused, ContainerControl).ActiveControl IsNot Nothing
                focused = CType(focused, ContainerControl).ActiveControl
            Loop
            Dim m = Message.Create(focused.Handle, &H100, New IntPtr(k), IntPtr.Zero)
            focused.PreProcessMessage(m)
            Pump(50)
        Next
    End Sub

    ''' <summary>The screen position of a control's centre, for xdotool.</summary>
    Public Function OnScreen(ByVal c As Control) As String
        Dim p = c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2))
        Return p.X & " " & p.Y
    End Function

    ''' <summary>The grid's cell button of visible row r and way w.</summary>
    Public Function Cell(ByVal f As HR820_SW.frmCAM, ByVal r As Integer, ByVal w As Integer) As Button
        Return CType(f.panelCAM.Controls("Cell" & Format(r, "00") & w), Button)
    End Function

    Public Function Cells(ByVal f As HR820_SW.frmCAM) As List(Of Button)
        Return f.panelCAM.Controls.OfType(Of Button).ToList()
    End Function
End Module
