''' <summary>
''' Lists every folder and file below a folder the user picks and turns them into a text report in
''' ListBox1. start collects the folders breadth-first into ListBox2, then the file names into
''' ListBox3, and builds the report and status counts from those two lists. Saving writes whatever
''' ListBox1 holds at that moment, so start should run first, with every character shifted up by 8.
''' While Timer1 runs, its handler keeps overwriting the clipboard text.
''' </summary>
Public Class Form1

#Region "Programmierung WIV "

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        start()
    End Sub

    Sub start()
        Try
            Dim fbd As New FolderBrowserDialog
            If fbd.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim selectedFolder As Object

            ' The trailing backslash is appended here, and this root path becomes the first entry
            ' of the folder list.
            selectedFolder = fbd.SelectedPath & "\"

            ToolStripStatusLabel6.Text = selectedFolder

            ListBox1.Items.Clear()

            ListBox2.Items.Clear()
            ListBox2.Items.Add(selectedFolder)

            Dim i As Object

            i = 0
            ' Count is read again on each pass, so subfolders appended during the loop are visited
            ' later; for a root with subfolders A and B, pass 0 adds A and B (count 3), and passes
            ' 1 and 2 scan them.
            Do Until i = ListBox2.Items.Count
                Try

                    ' Folders that cannot be listed are skipped by the empty Catch, and the walk
                    ' continues.
                    ListBox2.Items.AddRange(IO.Directory.GetDirectories(ListBox2.Items(i)))
                Catch ex As Exception

                End Try
                i = i + 1
            Loop


            ListBox3.Items.Clear()
            Dim i2 As Object = 0
            Do Until i2 = ListBox2.Items.Count
                Try
                    Dim direc As New IO.DirectoryInfo(ListBox2.Items(i2))
                    Dim Files() As IO.FileInfo

                    ' Only file names are stored, not paths, so a name found in two folders
                    ' appears twice.
                    Files = direc.GetFiles("*.*")

                    For j As Integer = 0 To UBound(Files)


                        ListBox3.Items.Add(Files(j).Name)
                    Next

                Catch ex As Exception

                End Try
                i2 = i2 + 1
            Loop


            ListBox1.Items.Add("WIV von DordaDex-Produkte")
            ListBox1.Items.Add("downloads.example")
            ListBox1.Items.Add("---------------------")
            ListBox1.Items.Add("---------------------")
            ListBox1.Items.Add("Ordner: " & ListBox2.Items.Count)
            ListBox1.Items.Add("Dateien: " & ListBox3.Items.Count)
            ListBox1.Items.Add("---------------------")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("Ordner:")
            ListBox1.Items.AddRange(ListBox2.Items)
            ListBox1.Items.Add("")
            ListBox1.Items.Add("---------------------")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("Dateien:")
            ListBox1.Items.AddRange(ListBox3.Items)
            ListBox1.Items.Add("")
            ListBox1.Items.Add("---------------------")
            ListBox1.Items.Add(Now)

            ' The folder count includes the chosen root folder itself.
            ToolStripStatusLabel4.Text = ListBox2.Items.Count
            ToolStripStatusLabel2.Text = ListBox3.Items.Count
        Catch ex As Exception

            MsgBox("Fehler bei der Prozedur" & vbNewLine & ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub

#End Region
#Region "Spenden, Drucken ect..."

    Private Sub SpendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpendenToolStripMenuItem.Click
        MsgBox("Wenn Sie Geld spenden wollen, schicken Sie bitte eine Mail an spenden@mail.example" & vbNewLine & "Danke" & vbNewLine & "DordaDex-Produkte" & vbNewLine & "DordaDex", MsgBoxStyle.Information)
    End Sub

    Private Sub SpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripMenuItem.Click
        Try
            Dim sfd As New SaveFileDialog
            sfd.Filter = "WIV|*.wiv"
            sfd.Title = "Speicher deine Aufstellung:"
            sfd.ShowDialog()


            ' A cancelled dialog leaves FileName empty, so nothing is written.
            If sfd.FileName <> "" Then
                Dim i As Object
                Dim tx As Object = ""
                i = 0
                Do Until i = ListBox1.Items.Count
                    ' Every item is preceded by a line break, so the text starts with one.
                    tx = tx & vbNewLine & ListBox1.Items(i)

                    i = i + 1
                Loop
                Dim encoded As Object = ""
                For j As Integer = 1 To Len(tx)
                    ' Each UTF-16 code is raised by 8, for example "A" (65) becomes "I" (73); a
                    ' code above 65527 exceeds ChrW's range and ends in the Catch below.
                    encoded = encoded & ChrW(AscW(Mid(tx, j, 1)) + 8)

                Next

                ' False replaces any existing file instead of appending to it.
                My.Computer.FileSystem.WriteAllText(sfd.FileName, encoded, False)
                MsgBox("Gespeichert!" & vbNewLine & "(Um die Datei zu lesen ist BlackOutText von DordaDex-Produkte nötig!)", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("Fehler  " & vbNewLine & ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub

    Private Sub DurchführenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DurchführenToolStripMenuItem.Click

        start()


    End Sub

    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Zwischenspeicher"
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try

            ' Runs on every tick; failures such as a busy clipboard are ignored.
            My.Computer.Clipboard.SetText("WIV läuft!" & vbNewLine & "Solange ist der Zwischenspeicher gesperrt!" & vbNewLine & Now)

        Catch ex As Exception

        End Try
    End Sub
#End Region


End Class
