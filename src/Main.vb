''' <summary>
''' Keeps one NumericUpDown value in step with a small binary file: load reads it in, any edit
''' clears SAVED, and closing writes it back only while SAVED is False.
''' </summary>
Public Class Main

  Private PATH As String = "vtm.brn"
  Private SAVED As Boolean = True


  Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Me.Text = Application.ProductName
      ' A missing file closes the form at once.
      If IO.File.Exists(PATH) Then
        open()
      Else
        Me.Close()
      End If
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
      Me.Close()
    End Try
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Try
      Me.Close()
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
      Me.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Setting SAVED first makes FormClosing skip save, discarding edits; Button1 instead lets them
  ''' be saved.
  ''' </summary>
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Try
      SAVED = True
      Me.Close()
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
      Me.Close()
    End Try
  End Sub


  'when change numeric number
  Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
    Try
      ' Any edit, including the one open makes, marks the value for saving at close.
      SAVED = False
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
      Me.Close()
    End Try
  End Sub

  'open
  Private Sub open()
    Try
      Dim bytes As Byte() = IO.File.ReadAllBytes(PATH)
      ' The file holds value*3+27 as a four-byte integer; stored 42 gives (42-27)/3 = 5, the
      ' Double result rounded on assignment.
      Dim value As Integer = (BitConverter.ToInt32(bytes, 0) - 27) / 3
      ' This raises ValueChanged, which clears SAVED, hence the reset below; an out-of-range value
      ' throws and closes the form.
      Me.NumericUpDown1.Value = value
      SAVED = True
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
      Me.Close()
    End Try
  End Sub

  'save
  Private Sub save()
    Try
      ' Inverse of open: 5 is written as 42.
      Dim value As Integer = Me.NumericUpDown1.Value * 3 + 27
      Dim bytes As Byte() = BitConverter.GetBytes(value)
      IO.File.WriteAllBytes(PATH, bytes)
      SAVED = True
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
      ' Given up, so the Close below, made inside FormClosing, does not call save again.
      SAVED = True
      Me.Close()
    End Try
  End Sub

  'saving
  Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    Try
      If SAVED = False Then
        save()
      End If
    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK)
      Me.Close()
    End Try
  End Sub

End Class
