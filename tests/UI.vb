Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(CollectionBehavior.CollectionPerAssembly)>

''' <summary>
''' Runs test code on one long-lived STA thread, as the program runs all its windows on one thread,
''' and closes message boxes that the code under test opens.
''' </summary>
Module UI
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    ''' <summary>The captions of the message boxes closed by the last Run.</summary>
    Public Boxes As New List(Of String)
    ''' <summary>Set by a test whose next Run must answer a Yes/No message box with Yes, not close it.</summary>
    Public AnswerYes As Boolean

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In Work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Runs the action on the UI thread; a message box it opens is closed after a moment, and an open
    ''' or save dialog it opens (Mono's DialogForm) is answered with filePath typed into its file name
    ''' box; a save needs a path not taken yet, as the question to replace a file is closed unanswered.
    ''' </summary>
    Public Sub Run(ByVal action As Action, Optional ByVal filePath As String = Nothing)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Boxes.Clear()
                     Dim closer As New Windows.Forms.Timer With {.Interval = 100}
                     AddHandler closer.Tick, Sub()
                                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                                     If f.GetType().Name.Contains("MessageBox") Then
                                                         Boxes.Add(f.Text)
                                                         ' The first button is Yes (or OK) on Mono's message box.
                                                         If AnswerYes Then f.Controls.OfType(Of Button).First().PerformClick() Else f.Close()
                                                     ElseIf f.GetType().Name = "DialogForm" Then
                                                         f.Controls.OfType(Of ComboBox).Single(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown).Text = filePath
                                                         DirectCast(f.AcceptButton, Button).PerformClick()
                                                     End If
                                                 Next
                                             End Sub
                     closer.Start()
                     Try
                         action()
                         Application.DoEvents()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         closer.Dispose()
                         AnswerYes = False
                         done.Set()
                     End Try
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception("on the UI thread: " & failure.Message, failure)
    End Sub

    ''' <summary>The program's folder, where it reads and writes its files.</summary>
    Public Function StartupFile(ByVal name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>The text of the last report the Word stand-in wrote (Reports/WordReport-N.html, N counting up).</summary>
    Public Function LatestReport() As String
        Dim reports = New DirectoryInfo(StartupFile("Reports")).GetFiles("WordReport-*.html")
        Return File.ReadAllText(reports.OrderBy(Function(x) CInt(x.Name.Split("-"c, "."c)(1))).Last().FullName)
    End Function
End Module

''' <summary>Opens each silo form as the main window does and closes it afterwards.</summary>
Module Silo
    Public Sub EachForm(ByVal check As Action(Of Object))
        For Each f As Form In New Form() {New FrmSkirt, New FrmEarSupport, New FrmReinCircle}
            f.Show()
            Try
                check(f)
            Finally
                f.Close()
            End Try
        Next
    End Sub

    ''' <summary>The form's control of that name, late bound as the tests use it.</summary>
    Public Function C(ByVal f As Form, ByVal name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>The texts of a list's items.</summary>
    Public Function ItemsOf(ByVal box As ComboBox) As String()
        Return box.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray()
    End Function

    ''' <summary>Shows the tab page that holds the control, as a user turning to it.</summary>
    Public Sub Reveal(ByVal target As Control)
        Dim page As Control = target.Parent
        While Not TypeOf page Is TabPage
            page = page.Parent
        End While
        DirectCast(page.Parent, TabControl).SelectedTab = page
    End Sub

    ''' <summary>Clicks a button as a user does, on its tab page.</summary>
    Public Sub Press(ByVal button As Button)
        Reveal(button)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Types the inputs into the form, one "Name=value" a line: Checked for radio buttons and check
    ''' boxes, an item's text for lists (picked when the list holds it), the text for boxes; "|" stands for a new line in a RichTextBox.
    ''' </summary>
    Public Sub Fill(ByVal f As Form, ByVal inputs As String)
        For Each line As String In inputs.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim pair() As String = line.Trim().Split({"="c}, 2)
            Dim target As Object = C(f, pair(0))
            If TypeOf target Is ButtonBase Then
                target.Checked = CBool(pair(1))
            ElseIf TypeOf target Is ComboBox AndAlso target.Items.Contains(pair(1)) Then
                Pick(target, pair(1))
            Else
                target.Text = pair(1).Replace("|", vbLf)
            End If
        Next
    End Sub

    ''' <summary>
    ''' 保存 (Button3) writes the filled form's input file at path; 打开 (Button6) reads it into a new form,
    ''' which must then show every input as typed.
    ''' </summary>
    Public Sub SaveAndOpen(Of T As {Form, New})(ByVal inputs As String, ByVal path As String)
        File.Delete(path)
        UI.Run(Sub()
                   Dim saved As New T
                   saved.Show()
                   Fill(saved, inputs)
                   C(saved, "Button3").PerformClick()
                   Assert.True(File.Exists(path))
                   Dim opened As New T
                   opened.Show()
                   C(opened, "Button6").PerformClick()
                   Assert.Empty(UI.Boxes)
                   For Each line As String In inputs.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                       Dim name As String = line.Trim().Split("="c)(0)
                       Assert.Equal(name & "=" & C(saved, name).Text, name & "=" & C(opened, name).Text)
                   Next
                   saved.Close()
                   opened.Close()
               End Sub, path)
        File.Delete(path)
    End Sub

    ''' <summary>Selects an item by its text, as a user picking it from the list.</summary>
    Public Sub Pick(ByVal box As ComboBox, ByVal item As String)
        box.SelectedIndex = box.Items.IndexOf(item)
        Assert.Equal(item, box.Text)
    End Sub
End Module
