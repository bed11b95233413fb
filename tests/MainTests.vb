''' <summary>
''' Tests the Main form against vtm.brn, a file holding one four-byte integer, with each test
''' starting the form in its own new temporary working folder. The assertions expect the control to
''' show (stored - 27) / 3, and Button1 to write back shown * 3 + 27.
''' </summary>
Public Class MainTests

  ' Opens the form as the program does, in a new working folder holding the given vtm.brn.
  Private Function ShowMain(ByVal bytes As Byte()) As Main
    Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Directory.CreateDirectory(folder)
    ' Both the helper and the assertions use the relative name vtm.brn, so it resolves against
    ' this folder.
    Environment.CurrentDirectory = folder
    ' Passing Nothing writes no file, which sets up the missing-file case.
    If bytes IsNot Nothing Then File.WriteAllBytes("vtm.brn", bytes)
    Dim form As New Main()
    form.Show()
    Return form
  End Function

  <Fact>
  Public Sub OpenShowsTheNumberAndLeavesAnUneditedFileAsItWas()
    ' 43 is no exact number*3+27: rewriting it on close would give 42.
    Dim form As Main = ShowMain(BitConverter.GetBytes(43))
    ' A stored 42 gives (42 - 27) / 3 = 5, and 43 is expected to show the same 5.
    Assert.Equal(5D, CType(form.Controls("NumericUpDown1"), NumericUpDown).Value)
    form.Close()
    Assert.Equal(BitConverter.GetBytes(43), File.ReadAllBytes("vtm.brn"))
  End Sub

  <Fact>
  Public Sub SaveWritesTheEditedNumber()
    Dim form As Main = ShowMain(BitConverter.GetBytes(42))
    CType(form.Controls("NumericUpDown1"), NumericUpDown).Value = 7
    CType(form.Controls("Button1"), Button).PerformClick()
    ' 7 * 3 + 27 = 48.
    Assert.Equal(BitConverter.GetBytes(48), File.ReadAllBytes("vtm.brn"))
  End Sub

  <Fact>
  Public Sub CancelLeavesTheFileUnchanged()
    Dim form As Main = ShowMain(BitConverter.GetBytes(42))
    CType(form.Controls("NumericUpDown1"), NumericUpDown).Value = 7
    CType(form.Controls("Button2"), Button).PerformClick()
    Assert.Equal(BitConverter.GetBytes(42), File.ReadAllBytes("vtm.brn"))
  End Sub

  <Fact>
  Public Sub MissingFileClosesTheFormAndCreatesNoFile()
    Dim form As Main = ShowMain(Nothing)
    ' Showing the form with no file is expected to leave it disposed.
    Assert.True(form.IsDisposed)
    Assert.False(File.Exists("vtm.brn"))
  End Sub

End Class
