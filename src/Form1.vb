' Converts a chosen .gr2 model to an OBJ file by running a helper converter inside the model's own
' folder. The model button asks for a folder and then a file, and FileOk records that file's
' folder and sets the status label text. The convert button treats that exact label text as its
' "file loaded" flag, so the label is shared state between the two steps.
Imports System.ComponentModel
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Folder of the chosen .gr2, set in FileOk.
    ''' </summary>
    Dim model_folder As String

    'Обработка выбора *.gr2
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
    lbl_sost.Text = "ФАЙЛ GR2 ЗАГРУЖЕН!!!"
    model_folder = Path.GetDirectoryName(OpenFileDialog1.FileName) 'Выбираем
    End Sub


    'Обработка кнопки *.gr2
    Private Sub btn_gr2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_gr2.Click
        progr_1.Value = 0
        FolderBrowserDialog1.ShowDialog()    'Спросить, папку в которой лежат gr2
        OpenFileDialog1.InitialDirectory = FolderBrowserDialog1.SelectedPath  'Открываем папку...
        OpenFileDialog1.ShowDialog() 'Выбор gr2
    End Sub

    'Загрузка формы
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        OpenFileDialog1.Filter = "GR2 Модели (.gr2) | *.gr2"
    End Sub
    'Обработка кнопки .obj
    Private Sub btn_res_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_res.Click
        'Проверяем, выбран ли gr2


        If lbl_sost.Text = "ФАЙЛ GR2 ЗАГРУЖЕН!!!" Then
            Me.Cursor = Cursors.WaitCursor
            progr_1.Value = 10
            FileCopy(Application.StartupPath & "\Data\granny2.dll", model_folder & "\granny2.dll")
            FileCopy(Application.StartupPath & "\Data\gr2.exe", model_folder & "\gr2.exe")
            progr_1.Value += 10 '20
            ' Makes the model folder current, so the bare file name and "converted.obj" resolve
            ' there.
            ChDir(model_folder)
            ' Quotes are stripped from the name and re-added around it, so spaces stay one
            ' argument; WaitForExit blocks the UI until the helper exits, so the cleanup below
            ' runs only afterwards.
            Process.Start(model_folder & "\gr2.exe", """" & OpenFileDialog1.SafeFileName.Replace("""", "") & """ converted.obj").WaitForExit()
            progr_1.Value = 100
            File.Delete(model_folder & "\gr2.exe")
            File.Delete(model_folder & "\granny2.dll")
            Me.Cursor = Cursors.Default
            MsgBox("Конвертация успешно завершена!", , )
            ' Changing the label clears the flag, so another conversion needs a new file choice.
            lbl_sost.Text = "Конвертация успешно завершена!"
        Else
            MsgBox("Выберите GR2!", , )

        End If
    End Sub

    Private Sub Timer1_Disposed(sender As Object, e As System.EventArgs) Handles Timer1.Disposed

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
    End Sub
End Class
