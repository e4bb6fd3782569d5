Imports System.Reflection

''' <summary>
''' Drives BackEnd's form the way a user does: opens it as the program does, clicks grid cells and
''' buttons, and answers the message and input boxes that come up.
''' </summary>
Friend Module Ui

    Friend Function OpenBackEnd() As WindowsApplication1.BackEnd
        Dim form As New WindowsApplication1.BackEnd()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Friend Function Grid(ByVal form As Form, ByVal number As Integer) As DataGridView
        Return CType(form.Controls("DataGridView" & number), DataGridView)
    End Function

    ''' <summary>The values of one column of a grid, as text.</summary>
    Friend Function Column(ByVal grid As DataGridView, ByVal name As String) As List(Of String)
        Dim values As New List(Of String)
        Dim index = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = name).Index
        For Each row As DataGridViewRow In grid.Rows
            values.Add(Convert.ToString(row.Cells(index).Value))
        Next
        Return values
    End Function

    ''' <summary>A left click with the mouse in the middle of a cell.</summary>
    Friend Sub ClickCell(ByVal grid As DataGridView, ByVal columnIndex As Integer, ByVal rowIndex As Integer)
        Dim cell = grid.GetCellDisplayRectangle(columnIndex, rowIndex, False)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0)
        For Each handler In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {args})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>The row of a grid whose column holds the value.</summary>
    Friend Function RowOf(ByVal grid As DataGridView, ByVal name As String, ByVal value As Object) As Integer
        Return Column(grid, name).IndexOf(Convert.ToString(value))
    End Function

    ''' <summary>Lets the form run until the condition holds, for at most the given time.</summary>
    Friend Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > until Then
                Return False
            End If
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>What the form writes to standard output (speech and printer stand-ins) while it runs.</summary>
    Friend Function Output(ByVal action As Action) As String
        Dim writer As New IO.StringWriter()
        Dim console = System.Console.Out
        System.Console.SetOut(writer)
        Try
            action()
        Finally
            System.Console.SetOut(console)
        End Try
        Return writer.ToString()
    End Function
End Module

''' <summary>
''' While it lives, answers every message or input box by pressing the named button (or a box's only
''' one), after typing the input if one is given, and keeps each box's message.
''' </summary>
Friend Class DialogAnswerer
    Implements IDisposable

    Private ReadOnly timer As New Timer() With {.Interval = 100}
    Private ReadOnly button As String
    Private ReadOnly input As String
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ByVal button As String, Optional ByVal input As String = Nothing)
        Me.button = button
        Me.input = input
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            Dim message = box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim controls = box.Controls.Cast(Of Control)()
            If message IsNot Nothing Then
                Messages.Add(CStr(message.GetValue(box)))
            Else
                Messages.Add(controls.OfType(Of Label)().First().Text)
                controls.OfType(Of TextBox)().First().Text = input
            End If
            Dim buttons = controls.OfType(Of Button)()
            Dim pressed = If(buttons.FirstOrDefault(Function(b) b.Text = button), buttons.Single())
            pressed.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
