' Loads an RTF document embedded in the assembly into the rich text box when the form opens, and
' marks its key-down events handled.
Imports System.IO

Public Class frmHelp
    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim assem As System.Reflection.Assembly = Me.GetType().Assembly

        ' Returns Nothing if no embedded resource has exactly this name.
        Dim strm As Stream = assem.GetManifestResourceStream("Osmosis.Osmosis TTS.rtf")

        RichTextBox1.LoadFile(strm, RichTextBoxStreamType.RichText)
        strm.Close()
    End Sub

    Private Sub RichTextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox1.KeyDown
        ' Every key, with no exceptions.
        e.Handled = True
    End Sub
End Class
