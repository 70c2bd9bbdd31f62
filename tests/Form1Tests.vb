''' <summary>
''' Drives Form1 through xUnit facts by showing it, clicking its buttons and letting a timer answer
''' the modal dialogs those clicks open. Each test instance gets its own temporary folder and form,
''' and Dispose removes both. ChooseModel writes a model file, points the folder dialog at the
''' folder and clicks btn_gr2, after which tests check the label text, the file dialog's state and
''' the lines of converted.obj. Each answered dialog is logged with the folder's files at that
''' moment, so tests can tell what existed when it appeared.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The random name keeps each test's folder apart; the "gr2 " prefix puts a space in every path
    ''' used.
    ''' </summary>
    ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "gr2 " & Path.GetRandomFileName())).FullName
    ReadOnly form As New Form1
    ''' <summary>
    ''' Entries look like "MessageBoxForm: converted.obj, unit one.gr2", and end right after the
    ''' colon when the folder has no files.
    ''' </summary>
    ReadOnly dialogs As New List(Of String)

    ' Runs the job while a timer answers each modal dialog as a user would: it types fileName into
    ' a file dialog, accepts every dialog and records its kind with the files in the model folder then.
    Private Sub Answering(fileName As String, job As Action)
        Dim timer As New Timer With {.Interval = 10}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms
                    ' Skips the non-modal main form and any dialog already answered but not yet
                    ' closed, so no dialog is logged twice.
                    If Not dialog.Modal OrElse dialog.DialogResult <> DialogResult.None Then Continue For
                    dialogs.Add(dialog.GetType().Name & ": " & String.Join(", ", Directory.GetFiles(folder).Select(AddressOf Path.GetFileName).OrderBy(Function(name) name)))
                    ' Only a file dialog has an editable combo box; message boxes have none and
                    ' are just accepted.
                    Dim box = Descendants(dialog).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    If box IsNot Nothing Then box.Text = fileName
                    If dialog.AcceptButton IsNot Nothing Then dialog.AcceptButton.PerformClick() Else dialog.Close()
                    ' One dialog per tick, so a dialog opened by another is answered on a later
                    ' tick.
                    Exit For
                Next
            End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Private Shared Function Descendants(parent As Control) As IEnumerable(Of Control)
        ' Depth first: each child comes before its own descendants.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    Private Sub ChooseModel(fileName As String)
        ' New Byte(1233) has upper bound 1233, so 1234 bytes, which is why the output reads "1234
        ' bytes".
        File.WriteAllBytes(Path.Combine(folder, fileName), New Byte(1233) {})
        form.FolderBrowserDialog1.SelectedPath = folder
        Answering(fileName, AddressOf form.btn_gr2.PerformClick)
    End Sub

    <Fact>
    Public Sub Start_ShowsForm1AsMainForm()
        Dim shown As Form = Nothing
        Dim timer As New Timer With {.Interval = 10}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   shown = Application.OpenForms(0)
                                   shown.Close()
                               End Sub
        timer.Start()
        ' The timer closes the first open form, which lets Invoke return.
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        timer.Dispose()
        Assert.IsType(Of Form1)(shown)
        Assert.Equal("AOE III MC - By Vexor", shown.Text)
        Assert.Equal("Программа готова к работе", CType(shown, Form1).lbl_sost.Text)
    End Sub

    <Fact>
    Public Sub ChooseModel_OpensFileDialogInChosenFolder()
        form.Show()
        ChooseModel("unit one.gr2")
        Assert.Equal(folder, form.OpenFileDialog1.InitialDirectory)
        Assert.Equal(Path.Combine(folder, "unit one.gr2"), form.OpenFileDialog1.FileName)
        Assert.Equal("ФАЙЛ GR2 ЗАГРУЖЕН!!!", form.lbl_sost.Text)
    End Sub

    <Fact>
    Public Sub Convert_WritesConvertedObjInModelFolder()
        form.Show()
        ChooseModel("unit one.gr2")
        Answering(Nothing, AddressOf form.btn_res.PerformClick)
        Assert.Equal({"# unit one.gr2, 1234 bytes", "o unit one"}, File.ReadAllLines(Path.Combine(folder, "converted.obj")))
        Assert.Equal("Конвертация успешно завершена!", form.lbl_sost.Text)
        Assert.Equal("MessageBoxForm: converted.obj, unit one.gr2", dialogs.Last())
    End Sub

    <Fact>
    Public Sub Convert_ModelOutsideChosenFolder_WritesBesideModel()
        form.Show()
        Dim other = Directory.CreateDirectory(Path.Combine(folder, "other")).FullName
        ' An absolute name passes through Path.Combine unchanged, so the model lands in the
        ' subfolder.
        ChooseModel(Path.Combine(other, "unit one.gr2"))
        Answering(Nothing, AddressOf form.btn_res.PerformClick)
        Assert.Equal({"# unit one.gr2, 1234 bytes", "o unit one"}, File.ReadAllLines(Path.Combine(other, "converted.obj")))
        ' GetFiles does not recurse, so files in the subfolder never show up in the log.
        Assert.Equal("MessageBoxForm: ", dialogs.Last())
    End Sub

    <Fact>
    Public Sub Convert_WithoutModel_AsksForOne()
        form.Show()
        Answering(Nothing, AddressOf form.btn_res.PerformClick)
        Assert.Equal({"MessageBoxForm: "}, dialogs)
        Assert.Equal("Программа готова к работе", form.lbl_sost.Text)
        Assert.Equal(0, form.progr_1.Value)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub
End Class
