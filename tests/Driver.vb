Imports System.Reflection
Imports Xunit

''' <summary>
''' Starts Form1 the way My.Application does and works its controls; message boxes are read and closed.
''' </summary>
Friend Module Driver
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Starts with pSelection set; a message box on loading fails the test unless said collects it.</summary>
    Function StartForm(Optional selection As String = Nothing, Optional said As List(Of String) = Nothing) As Form1
        TOLCalculator.pSelection = selection
        Dim app As New TOLCalculator.My.MyApplication()
        GetType(TOLCalculator.My.MyApplication).GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Dim form As Form1 = GetType(TOLCalculator.My.MyApplication).GetProperty("MainForm", Hidden).GetValue(app)
        Dim shown As List(Of String) = Messages(AddressOf form.Show)
        If said Is Nothing Then Assert.Empty(shown) Else said.AddRange(shown)
        Return form
    End Function

    ''' <summary>Raises a control's or component's event, e.g. Raise(form.ComboBox1, "OnClick").</summary>
    Sub Raise(target As Object, method As String, Optional e As EventArgs = Nothing)
        target.GetType().GetMethod(method, Hidden, Nothing, {If(e, EventArgs.Empty).GetType()}, Nothing).Invoke(target, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Runs the action and returns each message box it showed as "caption: text", closing it.</summary>
    Function Messages(action As Action) As List(Of String)
        Dim said As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        said.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return said
    End Function
End Module
