' Stand-in for the help viewer: F1 (or Guida) opens a window naming the program's help topic.
Public Class NTSHelp

  Public Shared Sub Mostra(ByVal frm As Form)
    Dim frmGuida As New Form With {.Text = "Guida - " & frm.Text, .Size = New Size(420, 200), .Name = "frmGuida"}
    frmGuida.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = "Guida del programma " & frm.Name & ": " & frm.Text})
    frmGuida.Show()
  End Sub

End Class
