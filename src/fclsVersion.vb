Imports System.Diagnostics
Imports System.Reflection

''' <summary>
''' Shows the program's version and contact links in a small window: on load it reads the running
''' program file's version into a label, two link labels hand a web address and a mailto address to
''' the shell, and the close button closes the form.
''' </summary>
Public Class fclsVersion

#Region "Load Event"
    Private Sub fclsVersion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim CurVersion As FileVersionInfo

        ' The version is read from the file version resource of the executing assembly's file on
        ' disk, not from its assembly version.
        CurVersion = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        lblVersion.Text = "Ver." & CurVersion.FileMajorPart _
            & "." & CurVersion.FileMinorPart & "." & CurVersion.FileBuildPart

    End Sub
#End Region

#Region "URL"
    Private Sub llbHomeURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbHomeURL.LinkClicked
        ' This address is opened, not the link's label text, so keep both in sync.
        System.Diagnostics.Process.Start("http://www.sample-site.example")
    End Sub
#End Region

#Region "Mail"
    Private Sub llbEMail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbEMail.LinkClicked
        ' The mailto: prefix makes the shell open the default mail program.
        System.Diagnostics.Process.Start("mailto:info@sample-site.example")
    End Sub
#End Region

#Region "Close Button"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close still raises the form's closing events, so a handler there could cancel it.
        Me.Close()
    End Sub
#End Region

End Class
