Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class WindowTests
    ''' <summary>
    ''' The form that the program's start creates as its main window.
    ''' </summary>
    Friend Shared Function Start_Window() As EN6041
        Dim Application As New BRITENIA.My.MyApplication()
        ' OnCreateMainForm is not public, so reflection calls it to build the main form as the
        ' program's startup would, without starting a message loop.
        GetType(BRITENIA.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Application, Nothing)
        ' The caller owns the returned form and disposes it with Using.
        Return Application.ApplicationContext.MainForm
    End Function

    <Fact>
    Public Sub The_Program_Opens_EN6041_With_Its_Tabs()
        Using Window = Start_Window()
            Window.Show()
            ' Captions are compared in order, so adding, renaming or moving a tab breaks this
            ' test.
            Assert.Equal({"Schedule", "Event", "Counter", "Stepper", "Config", "IO map", "Calibration"},
                         Window.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(Page) Page.Text))
        End Using
    End Sub
End Class
