Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user would: raises the events its handlers are wired to,
''' answers its dialogs, and reads private state by reflection where nothing else shows it.
''' </summary>
Module Ui
    Private Const Any As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The main window, made by My.Application's OnCreateMainForm, shown and loaded.</summary>
    Function StartMainWindow() As 打印模板
        Dim myProject As Type = GetType(打印模板).Assembly.GetType("WC_PrintTemplate.My.MyProject")
        Dim app As Object = myProject.GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        app.GetType().GetMethod("OnCreateMainForm", Any).Invoke(app, Nothing)
        Dim form As 打印模板 = app.GetType().GetProperty("MainForm", Any).GetValue(app)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Function Find(Of T As Control)(parent As Control, name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    Function Page(form As 打印模板) As Panel
        Return Find(Of Panel)(form, "Panel4")
    End Function

    Function Tool(form As 打印模板, n As Integer) As PngButtonLableLong
        Return Find(Of PngButtonLableLong)(form, "PngButtonLableLong" & n)
    End Function

    Function Labels(form As 打印模板) As MyMoveLabel()
        Return Page(form).Controls.OfType(Of MyMoveLabel)().ToArray()
    End Function

    Sub Raise(target As Object, onMethod As String, e As EventArgs)
        target.GetType().GetMethod(onMethod, Any).Invoke(target, {e})
    End Sub

    ''' <summary>Raises OnMouse{kind} (Down, Move, Up, Click, DoubleClick) on the control.</summary>
    Sub Mouse(target As Control, kind As String, button As MouseButtons, x As Integer, y As Integer)
        Raise(target, "OnMouse" & kind, New MouseEventArgs(button, 1, x, y, 0))
    End Sub

    ''' <summary>Left-presses the control at each point in turn.</summary>
    Sub LeftPresses(target As Control, ParamArray points() As Point)
        For Each p In points
            Mouse(target, "Down", MouseButtons.Left, p.X, p.Y)
        Next
    End Sub

    ''' <summary>Clicks toolbox button n (1 pointer, 2 line, 3 eraser).</summary>
    Sub ChooseTool(form As 打印模板, n As Integer)
        Mouse(Tool(form, n), "Click", MouseButtons.Left, 5, 5)
    End Sub

    ''' <summary>Double-clicks toolbox buttons n (4 fixed text, 5 column, 6 1D barcode, 8 picture).</summary>
    Sub AddItems(form As 打印模板, ParamArray ns() As Integer)
        For Each n In ns
            Mouse(Tool(form, n), "DoubleClick", MouseButtons.Left, 5, 5)
        Next
    End Sub

    Sub Click(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Sub ToolbarClick(form As 打印模板, name As String)
        Find(Of ToolStrip)(form, "myToolStrip").Items(name).PerformClick()
    End Sub

    Function Field(target As Object, name As String) As Object
        Return target.GetType().GetField(name, Any).GetValue(target)
    End Function

    ''' <summary>The lines still on in the form's data, as start and end points.</summary>
    Function Lines(form As 打印模板) As List(Of Point())
        Dim result As New List(Of Point())
        Dim data As Array = Field(Field(form, "mymiandandata"), "data")
        For i As Integer = 1 To data.Length - 1
            Dim item As Object = data.GetValue(i)
            If Field(item, "onfoo") AndAlso Field(item, "meleixing") = "线条" Then
                result.Add({Field(item, "qidian"), Field(item, "zhongdian")})
            End If
        Next
        Return result
    End Function

    ''' <summary>Once an open form matches, stops polling and hands it to answer.</summary>
    Sub WhenShown(match As Func(Of Form, Boolean), answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim found As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(match)
                               If found IsNot Nothing Then
                                   t.Dispose()
                                   answer(found)
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Presses the named control of the next dialog of type T, after reading its message.</summary>
    Sub Answer(Of T As Form)(control As String, Optional message As Action(Of String) = Nothing)
        WhenShown(Function(f) TypeOf f Is T, Sub(f)
                                                 If message IsNot Nothing Then message(Find(Of Label)(f, "Label1").Text)
                                                 Click(Find(Of Control)(f, control))
                                             End Sub)
    End Sub

    ''' <summary>Types path into the next open or save file dialog and accepts it, then runs after.</summary>
    Sub AnswerFileDialog(path As String, Optional after As Action = Nothing)
        WhenShown(Function(f) TypeOf f IsNot 打印模板 AndAlso f.Controls.OfType(Of ComboBox)().Any(),
                  Sub(f)
                      f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                      f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                      If after IsNot Nothing Then after()
                  End Sub)
    End Sub

    Function TempTemplatePath() As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".ZZL")
    End Function
End Module
