Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

Public Class StartTests

    <Fact>
    Public Sub StartsOnTheMainWindowWhoseButtonsOpenTheScreens()
        Dim app As New Global.MP3.My.MyApplication()
        ' OnCreateMainForm is protected, so it is called by reflection. This lets the test read
        ' MainForm without starting the application's message loop.
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main As Form = CType(GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Form)
        ' The main form must be the same default instance that MainWindow returns.
        Assert.Same(MainWindow(), main)

        main.Show()
        Try
            MainWindow().btnlibrary.PerformClick()
            MainWindow().btnsettings.PerformClick()
            MainWindow().btnplaylist.PerformClick()
            MainWindow().btnid3.PerformClick()
            Dim opened As Type() = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Select(Function(f) f.GetType()).ToArray()
            ' The expected order is the order in which the forms were shown, main window first.
            Assert.Equal({GetType(JalviTix), GetType(library), GetType(settings), GetType(frmMain), GetType(frmChoose)}, opened)
        Finally
            ' The open forms are copied into an array first, because closing a form changes
            ' Application.OpenForms during the loop.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                f.Close()
            Next
        End Try
    End Sub

End Class
