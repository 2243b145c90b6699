Option Explicit On 

Public Class xfer2usb
    Inherits System.Windows.Forms.Form

    Public Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As IntPtr
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        startupPath = Application.StartupPath
        lDatef = Format(Now, "MMddyy")
        lTimef = Format(TimeOfDay, "HHmmss")
        ' Folder name is the launch time as MMddyy then HHmmss, e.g. 3:07:09 PM gives "_150709"
        ' after the date part. It is set once per launch, so every click reuses the same folder.
        multiSave = startupPath & "\logfiles_" & lDatef & "_" & lTimef
        lblDestination.Text = multiSave
        Me.Refresh()
        x = x

    End Sub
    ''' <summary>
    ''' End closes the program at once, without running form closing events.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        End

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        write2usb()

    End Sub
    Public Sub write2usb()

        ' initialize directory structure and save location

        ' Set when a step fails, so the transfer is reported as partial.
        Dim failed As Boolean = False
        Try
            ' CreateDirectory does nothing if the folder already exists. A failure marks the
            ' transfer as failed, and the copy steps then fail inside their own Try blocks.
            System.IO.Directory.CreateDirectory(multiSave)

        Catch ex As Exception
            failed = True
        End Try

        x = x

        'collect and copy cycle and maintenance files

        lblDestination.Text = "copying cycle and maintenance files"
        ' Refresh is needed to paint the status text, since the copy runs on the UI thread.
        Me.Refresh()
        System.Threading.Thread.Sleep(2000)
        Dim source As String
        Dim destination As String
        Dim file_name As String
        Try
            source = "C:\_Files\Excel\WELSAVEX"
            destination = multiSave

            ' find the first file in the directory
            file_name = Dir(source & "\*.*")

            ' Dir returns "" when no more files match. Without hidden or system attributes it
            ' lists only normal files. A file that can't be copied, such as one already present,
            ' is passed over and marks the transfer as failed.
            While file_name <> ""
                ' Get each file name.
                ' Use the source dir and the destination dir 
                Try
                    System.IO.File.Copy(source & "\" & file_name, _
                     destination & "\" & file_name)
                Catch ex As Exception
                    failed = True
                End Try
                ' get the next file
                file_name = Dir()
            End While
        Catch ex As Exception
        End Try

        'collect and copy logfiles

        lblDestination.Text = "copying process logs"
        Me.Refresh()
        System.Threading.Thread.Sleep(2000)
        Try
            source = "C:\Program Files\Contoso Coating Works\Logfile"
            destination = multiSave

            ' find the first file in the directory
            file_name = Dir(source & "\*.*")

            While file_name <> ""
                ' Get each file name.
                ' Use the source dir and the destination dir 
                Try
                    System.IO.File.Copy(source & "\" & file_name, _
                     destination & "\" & file_name)
                Catch ex As Exception
                    failed = True
                End Try
                ' get the next file
                file_name = Dir()
            End While
        Catch ex As Exception
        End Try

        lblDestination.Text = "copying final data"
        Me.Refresh()
        System.Threading.Thread.Sleep(2000)

        Try
            source = "C:\Program Files\Contoso Coating Works\MVSdataLog.mdb"
            destination = multiSave
            System.IO.File.Copy(source, destination & "\MVSdataLog.mdb")
            x = x
            If failed Then Exit Try
            lblDestination.Text = "...success..."
            Me.Refresh()
            System.Threading.Thread.Sleep(2000)
            ' End stops the process here, so the lines after this Try run only if a step
            ' failed or this block throws.
            MsgBox("Transfer Complete.  Click OK and remove your USB drive.")
            End

        Catch ex As Exception
        End Try

        lblDestination.Text = "Sorry!"

        MsgBox("File Transfer Partially Successful.  You may need to copy files manually.")


    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        write2usb()

    End Sub
End Class

Module Module1

    Friend zDrive As String
    Friend multiSave As String
    Friend startupPath As String
    Friend x As Integer
    Friend testDrive As String
    Friend lDate As String
    Friend lTime As String
    Friend lDatef As String
    Friend lTimef As String
End Module
