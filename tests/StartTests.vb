''' <summary>
''' Checks the state the program's own start leaves: the main window shown, its menu buttons and
''' panels present, the first panel visible, and its images and tray icon loaded.
''' </summary>
<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub StartOpensMainWindowWithMenuPanelsAndImages()
        Dim Main As Form1 = MainForm()
        ' All checks run in one Run on the UI thread, which owns the form's controls.
        Run(Sub()
                Assert.True(Main.Visible)
                For Each Number As String In {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "17", "20"}
                    Assert.True(Main.Controls("Button" & Number).Visible)
                Next
                For Each Panel As String In {"GroupBox_n1", "GroupBox_n2", "GroupBox_n3", "GroupBox_n4", "GroupBox_n5", "GroupBox_n6", "GroupBox_n7", _
                                             "GroupBox_n8", "GroupBox_n9", "GroupBox_10", "GroupBox_11", "GroupBo_12", "GroupBox_17", "GroupBox_20"}
                    ' Controls looks each name up among the form's direct children, so a missing
                    ' or renamed panel fails IsType with Nothing; the names are spelled exactly as
                    ' the form has them.
                    Assert.IsType(Of GroupBox)(Main.Controls(Panel))
                Next
                Assert.True(Main.GroupBox_n1.Visible)
                ' The check on the image's width shows the intended picture was loaded, not just
                ' any image.
                Assert.Equal(811, Main.PictureBox3.BackgroundImage.Width)
                Assert.NotNull(Main.PictureBox5.BackgroundImage)
                Assert.NotNull(Main.NotifyIcon1.Icon)
            End Sub)
    End Sub
End Class
