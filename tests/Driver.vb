Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs Form1 as the program builds it, on a thread of its own, clicks its items and answers the
''' dialogs that it opens, one queued answer each (Nothing cancels).
''' </summary>
Friend Class Driver
    Public ReadOnly Form As New splat2d.Form1
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of String)
    Private WithEvents answerTimer As New System.Windows.Forms.Timer With {.Interval = 50}

    Private Sub New()
        Form.Show()
        Application.DoEvents()
        answerTimer.Start()
    End Sub

    ''' <summary>Runs a test body with a new Form1 in a working folder of its own.</summary>
    Public Shared Sub Run(ByVal body As Action(Of Driver))
        Dim failure As Exception = Nothing
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Dim t As New Thread(Sub()
                                Dim d As New Driver
                                Try
                                    body(d)
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    d.answerTimer.Stop()
                                    d.Form.Dispose()
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Sub Answer(ParamArray ByVal texts() As String)
        For Each s As String In texts
            answers.Enqueue(s)
        Next
    End Sub

    Public Sub Click(ByVal item As String)
        CType(Member(item), ToolStripItem).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>A field or control of Form1, by its name in Form1.</summary>
    Public Function Member(ByVal name As String) As Object
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim f As FieldInfo = GetType(splat2d.Form1).GetField(name, flags)
        If f IsNot Nothing Then Return f.GetValue(Form)
        Return GetType(splat2d.Form1).GetProperty(name, flags).GetValue(Form)
    End Function

    ''' <summary>What the map control shows, as its paint draws it.</summary>
    Public Function Map() As Bitmap
        Dim c As Control = Member("AxMap1")
        Dim b As New Bitmap(c.Width, c.Height)
        c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
        Return b
    End Function

    Private Sub AnswerDialog() Handles answerTimer.Tick
        For Each f As Form In Application.OpenForms
            If f Is Form OrElse Not f.Visible Then Continue For
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Messages.Add(text.GetValue(f))
                f.DialogResult = DialogResult.OK
                Exit Sub
            End If
            ' A dialog that no answer was queued for is cancelled, so that a test fails instead of hanging.
            Dim answerText As String = If(answers.Count = 0, Nothing, answers.Dequeue())
            If answerText Is Nothing Then
                f.CancelButton.PerformClick()
                Exit Sub
            End If
            Dim all As New List(Of Control)
            Collect(f, all)
            ' An input box has a text box; a file dialog has its file name in the one editable combo box.
            Dim box As Control = all.Find(Function(c) TypeOf c Is TextBox OrElse
                (c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
            box.Text = answerText
            CType(all.Find(Function(c) TypeOf c Is Button AndAlso {"OK", "Open", "Save"}.Contains(c.Text)), Button).PerformClick()
            Exit Sub
        Next
    End Sub

    Private Shared Sub Collect(ByVal c As Control, ByVal all As List(Of Control))
        For Each child As Control In c.Controls
            all.Add(child)
            Collect(child, all)
        Next
    End Sub
End Class
