' Windows Forms main window with two tabs: one packs a file or folder into a .vzip archive, and
' the other extracts .vzip or standard .zip archives. Each tab collects paths and a password in
' text boxes and validates them on its button click. It then starts a BackgroundWorker whose
' DoWork calls VZipHelper, and the completion handler re-enables the button and reports success or
' the error. On load, command-line arguments pre-fill one of the tabs, and FileAssociationHelper
' registers shell entries and reports whether the file associations are set.
Imports System.IO
Imports System.ComponentModel

Public Class FrmMain

    ''' <summary>
    ''' Each tab has its own worker so each button is guarded by its own IsBusy check. The DoWork
    ''' handlers read the tab's text boxes directly, so those boxes must be filled before
    ''' RunWorkerAsync is called.
    ''' </summary>
    Private WithEvents workerZip As New BackgroundWorker()
    Private WithEvents workerUnzip As New BackgroundWorker()

    ' ===================== FORM LOAD =====================
    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If the icon cannot be extracted, the error is swallowed and the form keeps its default
        ' icon.
        Try
            Me.Icon = System.Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
        Catch
        End Try

        workerZip.WorkerReportsProgress = True
        workerUnzip.WorkerReportsProgress = True
        tabControl.SelectedIndex = 0

        ' Arguments "-zip D:\Docs" pre-fill the Zip tab when that path exists. A single existing
        ' file path opens the Extract tab instead. A "-zip" with a missing path leaves both tabs
        ' empty.
        Dim args = My.Application.CommandLineArgs
        If args.Count >= 2 AndAlso args(0) = "-zip" Then
            Dim srcFile As String = args(1)
            If File.Exists(srcFile) OrElse Directory.Exists(srcFile) Then
                LoadSourceForZip(srcFile)
                tabControl.SelectedIndex = 0
            End If
        ElseIf args.Count > 0 AndAlso File.Exists(args(0)) Then
            LoadFileForExtraction(args(0))
            tabControl.SelectedIndex = 1
        End If

        ' The label shows the association state as found before the shell entries below are
        ' written.
        RefreshAssocStatus()

        ' Right-click menu entry register karo
        Try
            ' These registrations run at every start, and any exception is ignored so the form
            ' still opens.
            FileAssociationHelper.RegisterOpenWithEntry()
            FileAssociationHelper.RegisterContextMenuEntry()
            FileAssociationHelper.EnsureShortcuts()
        Catch
        End Try
    End Sub

    ' Shared by Form Load (command-line -zip) and the Browse button of the Zip tab
    Private Sub LoadSourceForZip(sourcePath As String)
        txtZipSource.Text = sourcePath
        ' The trailing separator is trimmed so that GetFileName returns the folder's own name. For
        ' example, "D:\Docs\" becomes "D:\Docs", which gives the output "D:\Docs.vzip". A file
        ' "D:\a\report.txt" gives "D:\a\report.vzip".
        Dim trimmed As String = sourcePath.TrimEnd(Path.DirectorySeparatorChar)
        Dim cleanName As String = If(Directory.Exists(sourcePath),
            Path.GetFileName(trimmed),
            Path.GetFileNameWithoutExtension(trimmed))
        ' A drive root such as "C:\" has no parent folder and no name, so its output is left for
        ' the user to pick with Browse.
        txtZipOutput.Text = If(Path.GetDirectoryName(sourcePath) Is Nothing, "",
            Path.Combine(Path.GetDirectoryName(trimmed), cleanName & ".vzip"))
    End Sub

    ' Updates the "Set as Default App" status label below the tabs
    Private Sub RefreshAssocStatus()
        If FileAssociationHelper.AreAssociationsSet() Then
            lblAssocStatus.Text = "✔ VZip is currently the default app for .zip and .vzip files."
            lblAssocStatus.ForeColor = Color.Green
        Else
            lblAssocStatus.Text = "VZip is not set as the default app for .zip / .vzip yet."
            lblAssocStatus.ForeColor = Color.Gray
        End If
    End Sub

    ' Sets VZip as the default "Open" app for .zip and .vzip.
    Private Sub btnSetDefault_Click(sender As Object, e As EventArgs) Handles btnSetDefault.Click
        Try
            FileAssociationHelper.RegisterAssociations()
            RefreshAssocStatus()
            MessageBox.Show("VZip is now set as the default app for .zip and .vzip files." & vbCrLf & vbCrLf &
                            "Note: Windows may still show its own 'How do you want to open this file?' prompt the first time if a different default was already chosen — just pick VZip there too.",
                            "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Could not set default app: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' Shared by Form Load (command-line) and the Browse button of the Extract tab
    Private Sub LoadFileForExtraction(filePath As String)
        txtVZipFile.Text = filePath
        ' The default destination is a sibling folder, so "D:\in\data.vzip" extracts to
        ' "D:\in\Extracted_data".
        txtUnzipOutput.Text = Path.Combine(Path.GetDirectoryName(filePath),
                                           "Extracted_" & Path.GetFileNameWithoutExtension(filePath))
        ' The mode codes used here are 0 for VZip without a password, 1 for VZip with a password,
        ' and 2 for a standard zip. Any other value is treated as unsupported, but the password
        ' box stays enabled in that case.
        Select Case VZipHelper.GetVZipMode(filePath)
            Case 0  ' VZip, no password
                lblVZipValid.Text = "✔ Valid VZip File — no password needed"
                lblVZipValid.ForeColor = Color.Green
                ' The box is cleared as well as disabled, so no leftover password is passed to
                ' extraction.
                txtUnzipPassword.Text = ""
                txtUnzipPassword.Enabled = False
            Case 1  ' VZip, password protected
                lblVZipValid.Text = "✔ Valid VZip File — password protected"
                lblVZipValid.ForeColor = Color.Green
                txtUnzipPassword.Enabled = True
            Case 2  ' Standard .zip — let the user type the password themselves (or leave blank
                    ' if there is no password).
                lblVZipValid.Text = "✔ Standard .zip file — enter password only if it has one"
                lblVZipValid.ForeColor = Color.Green
                txtUnzipPassword.Enabled = True
            Case Else
                lblVZipValid.Text = "✘ Unsupported file format!"
                lblVZipValid.ForeColor = Color.Red
                txtUnzipPassword.Enabled = True
        End Select
    End Sub

    ' ===================== ZIP TAB =====================
    Private Sub btnBrowseZipSource_Click(sender As Object, e As EventArgs) Handles btnBrowseZipSource.Click
        ' Yes opens a folder picker and No opens a file picker. Both routes go through
        ' LoadSourceForZip, so the output path is suggested the same way.
        Dim ans = MessageBox.Show("Do You Want Select Folder?" & vbCrLf & "YES = Folder | NO = File",
                                  "Select Type", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ans = DialogResult.Yes Then
            Dim fbd As New FolderBrowserDialog()
            fbd.Description = "Select folder for Zip"
            If fbd.ShowDialog() = DialogResult.OK Then LoadSourceForZip(fbd.SelectedPath)
        Else
            Dim ofd As New OpenFileDialog()
            ofd.Title = "Select file for Zip"
            ofd.Filter = "All Files (*.*)|*.*"
            If ofd.ShowDialog() = DialogResult.OK Then LoadSourceForZip(ofd.FileName)
        End If
    End Sub

    Private Sub btnBrowseZipOutput_Click(sender As Object, e As EventArgs) Handles btnBrowseZipOutput.Click
        Dim sfd As New SaveFileDialog()
        sfd.Title = "Save VZip File"
        sfd.Filter = "CynoRel VZip (*.vzip)|*.vzip"
        sfd.DefaultExt = "vzip"
        If sfd.ShowDialog() = DialogResult.OK Then txtZipOutput.Text = sfd.FileName
    End Sub

    Private Sub btnZip_Click(sender As Object, e As EventArgs) Handles btnZip.Click
        ' Only the source is checked here, so an empty output path is passed straight to
        ' CreateVZip.
        If txtZipSource.Text.Trim() = "" Then
            MessageBox.Show("Select Source file/folder", "Warning",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' Validate password only when the user actually set one. Leaving both password fields
        ' blank produces a VZip with no password.
        If txtZipPassword.Text.Trim() <> "" Then
            If txtZipPassword.Text <> txtZipConfirmPassword.Text Then
                MessageBox.Show("Password Not Match!", "Warning",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            If txtZipPassword.Text.Length < 4 Then
                MessageBox.Show("Password Minimum 4 characters!", "Warning",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        End If

        ' The IsBusy guard and the disabled button together prevent a second run from starting.
        ' The completion handler turns the button back on.
        If Not workerZip.IsBusy Then
            btnZip.Enabled = False
            pbZip.Value = 0
            lblZipStatus.Text = "Starting..."
            lblZipStatus.ForeColor = Color.Orange
            workerZip.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' This runs on a worker thread. Any exception from CreateVZip is not raised here;
    ''' BackgroundWorker delivers it as e.Error to the completion handler.
    ''' </summary>
    Private Sub workerZip_DoWork(sender As Object, e As DoWorkEventArgs) Handles workerZip.DoWork
        VZipHelper.CreateVZip(txtZipSource.Text.Trim(),
                              txtZipOutput.Text.Trim(),
                              txtZipPassword.Text.Trim())
    End Sub

    ''' <summary>
    ''' This handler runs on the UI thread, so it can update controls directly.
    ''' </summary>
    Private Sub workerZip_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles workerZip.RunWorkerCompleted
        btnZip.Enabled = True
        If e.Error IsNot Nothing Then
            pbZip.Value = 0
            lblZipStatus.Text = "Failed!"
            lblZipStatus.ForeColor = Color.Red
            MessageBox.Show("Error: " & e.Error.Message, "Error",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            pbZip.Value = 100
            lblZipStatus.Text = "VZip Created Successfully!"
            lblZipStatus.ForeColor = Color.Green
            Dim sizeInfo As String = ""
            If File.Exists(txtZipOutput.Text) Then
                ' The "/" operator gives a Double, which is rounded to two places. For example,
                ' 5,242,880 bytes / 1,048,576 = 5, which shows " (5 MB)".
                sizeInfo = " (" & Math.Round(New FileInfo(txtZipOutput.Text).Length / (1024 * 1024), 2) & " MB)"
            End If
            ' The message is chosen from the same trimmed-text test that btnZip_Click used, so it
            ' matches what was passed to CreateVZip.
            Dim pwStatus As String = If(txtZipPassword.Text.Trim() <> "",
                "Password protected — needs the password to open.",
                "No password set — opens automatically in VZip / CynoRel software only.")
            MessageBox.Show("VZip file created successfully!" & sizeInfo & vbCrLf & vbCrLf &
                            "Saved: " & txtZipOutput.Text & vbCrLf & pwStatus & vbCrLf & vbCrLf &
                            "Note: Only Open from CynoRel software!",
                            "Success",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The passwords are cleared only on success, so a failed run can be retried without
            ' retyping them.
            txtZipPassword.Text = ""
            txtZipConfirmPassword.Text = ""
        End If
    End Sub

    ' ===================== UNZIP TAB =====================
    Private Sub btnBrowseVZip_Click(sender As Object, e As EventArgs) Handles btnBrowseVZip.Click
        Dim ofd As New OpenFileDialog()
        ofd.Title = "Select File to Extract"
        ' ".gtz" is offered in the filter, but the file is still accepted or rejected by
        ' GetVZipMode in LoadFileForExtraction.
        ofd.Filter = "Archives (*.vzip;*.gtz;*.zip)|*.vzip;*.gtz;*.zip|All Files (*.*)|*.*"
        If ofd.ShowDialog() = DialogResult.OK Then LoadFileForExtraction(ofd.FileName)
    End Sub

    Private Sub btnBrowseUnzipOutput_Click(sender As Object, e As EventArgs) Handles btnBrowseUnzipOutput.Click
        Dim fbd As New FolderBrowserDialog()
        fbd.Description = "Kindly select folder for Extract"
        If fbd.ShowDialog() = DialogResult.OK Then txtUnzipOutput.Text = fbd.SelectedPath
    End Sub

    Private Sub btnUnzip_Click(sender As Object, e As EventArgs) Handles btnUnzip.Click
        If txtVZipFile.Text.Trim() = "" Then
            MessageBox.Show("Kindly select a file!", "Warning",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' The mode is checked again at click time against the current path text. Only -1 blocks
        ' extraction here.
        If VZipHelper.GetVZipMode(txtVZipFile.Text) = -1 Then
            MessageBox.Show("This file is not a supported archive!" & vbCrLf &
                            "Only .vzip and .zip files can be extracted.",
                            "Invalid File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        If Not workerUnzip.IsBusy Then
            btnUnzip.Enabled = False
            pbUnzip.Value = 0
            lblUnzipStatus.Text = "Extracting..."
            lblUnzipStatus.ForeColor = Color.Orange
            workerUnzip.RunWorkerAsync()
        End If
    End Sub

    Private Sub workerUnzip_DoWork(sender As Object, e As DoWorkEventArgs) Handles workerUnzip.DoWork
        ' The password is passed trimmed. For mode 0 the box is disabled and empty, so an empty
        ' string is passed.
        VZipHelper.ExtractAny(txtVZipFile.Text.Trim(),
                              txtUnzipOutput.Text.Trim(),
                              txtUnzipPassword.Text.Trim())
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the zip completion handler: the button is re-enabled, and
    ''' then either the error or the destination folder is shown.
    ''' </summary>
    Private Sub workerUnzip_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles workerUnzip.RunWorkerCompleted
        btnUnzip.Enabled = True
        If e.Error IsNot Nothing Then
            pbUnzip.Value = 0
            lblUnzipStatus.Text = "Failed!"
            lblUnzipStatus.ForeColor = Color.Red
            MessageBox.Show("Error: " & e.Error.Message, "Error",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            pbUnzip.Value = 100
            lblUnzipStatus.Text = "Extracted Successfully!"
            lblUnzipStatus.ForeColor = Color.Green
            MessageBox.Show("Files extracted successfully!" & vbCrLf &
                            "Location: " & txtUnzipOutput.Text,
                            "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Only the password is cleared after a successful extraction. The archive and output
            ' paths stay filled for another run.
            txtUnzipPassword.Text = ""
        End If
    End Sub

    ' ===================== CLOSE =====================
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Application.Exit closes every open form and ends the message loop. It does not wait for
        ' a running worker.
        Application.Exit()
    End Sub

End Class
