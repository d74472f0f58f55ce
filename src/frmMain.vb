''' <summary>
''' Lets the user pick a source and a destination folder, then runs a text search-and-replace over
''' every file in the source folder that matches a wildcard filter. Each result is written under the
''' same file name in the destination folder. LoopFiles drives the run: it reads each file through
''' GetFileContents, applies Replace, and writes through SaveTextToFile. A file that cannot be read
''' is reported in a message box and skipped.
''' </summary>
Public Class frmMain

#Region "Variable Definitions"

#End Region

#Region "Subroutines and Functions"

    Public Sub New()
        InitializeComponent()
        ' btnGO_Click has no Handles clause, so this AddHandler is its only wiring; adding Handles
        ' as well would run LoopFiles twice per click.
        AddHandler btnGO.Click, AddressOf btnGO_Click
    End Sub

    Private Sub btnSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSource.Click
        fldSource.ShowDialog()
        ' ShowDialog's result is not checked, so after Cancel the label shows whatever path the
        ' dialog still holds.
        lblSource.Text = fldSource.SelectedPath
    End Sub

    Private Sub btnDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDestination.Click
        fldDestination.ShowDialog()

        lblDestination.Text = fldDestination.SelectedPath

    End Sub

    Private Sub btnGO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoopFiles()
    End Sub

    Private Sub lnkLORVAVEX_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLORVAVEX.LinkClicked

        Process.Start("http://www.calbera.example")

    End Sub

    Public Sub LoopFiles()


        Dim dirMain As New System.IO.DirectoryInfo(fldSource.SelectedPath)
        ' txtFilter holds a wildcard pattern such as *.txt, and GetFiles searches only this
        ' folder, not its subfolders.
        Dim FilesInDir() As System.IO.FileInfo = dirMain.GetFiles(txtFilter.Text)
        Dim objFile As System.IO.FileInfo
        Dim strNew As String
        Dim strErr As String = ""

        For Each objFile In FilesInDir
            strNew = GetFileContents(objFile.FullName, strErr)

            ' A file that can't be read is reported and skipped, so no empty copy replaces it.
            If strNew Is Nothing Then
                MsgBox(strErr)
                Continue For
            End If

            ' Replace swaps every occurrence and, by default, compares case-sensitively.
            strNew = Replace(strNew, txtSearch.Text, txtReplace.Text)


            SaveTextToFile(strNew, fldDestination.SelectedPath + "\" + objFile.Name)

        Next

    End Sub

    ''' <summary>
    ''' Returns Nothing on any failure and puts the message in ErrInfo; LoopFiles relies on that
    ''' Nothing to skip the file.
    ''' </summary>
    Public Function GetFileContents(ByVal FullPath As String, _
Optional ByRef ErrInfo As String = "") As String

        ' opens a text file and returns it as a string

        Dim strContents As String
        Dim objReader As IO.StreamReader

        Try

            ' throwOnInvalidBytes True makes invalid UTF-8 raise DecoderFallbackException instead
            ' of quietly inserting replacement characters, so a lone legacy byte such as 0xE9
            ' triggers the fallback.
            objReader = New IO.StreamReader(FullPath, New System.Text.UTF8Encoding(False, True))
            Try
                strContents = objReader.ReadToEnd()
            Catch Ex As System.Text.DecoderFallbackException
                ' not UTF-8: read it in the system's legacy code page
                strContents = IO.File.ReadAllText(FullPath, System.Text.Encoding.Default)
            Finally
                objReader.Close()
            End Try
            Return strContents

        Catch Ex As Exception

            ErrInfo = Ex.Message

        End Try

        Return Nothing

    End Function

    Public Function SaveTextToFile(ByVal strData As String, _
              ByVal FullPath As String, _
              Optional ByVal ErrInfo As String = "") As Boolean

        Dim bAns As Boolean = False
        Dim objWriter As System.IO.StreamWriter
        Try

            If System.IO.File.Exists(FullPath) Then
                System.IO.File.Delete(FullPath)
            End If

            ' StreamWriter defaults to UTF-8 without a byte-order mark, whatever encoding the
            ' input file was read in.
            objWriter = New System.IO.StreamWriter(FullPath)
            Try
                objWriter.Write(strData)
            Finally
                objWriter.Close()
            End Try
            bAns = True

        Catch Ex As Exception

            ErrInfo = Ex.Message
            MsgBox(ErrInfo)
        End Try

        ' True only when the whole write finished; on failure the message box has already shown
        ' the error.
        Return bAns

    End Function

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#End Region
End Class
