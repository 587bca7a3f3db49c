''' <summary>
''' The start: does the host's part and no more. It creates the menu and application objects, the article
''' entity with its store, and the article form, then shows the form as the host shows one of its forms
''' (company from the SYTAVAN_DITTA setting): the messages shown after it closes are seen, then the program ends.
''' </summary>
Public Module Program

    Public Sub Main()
        Application.EnableVisualStyles()
        Dim oMenu As New CLE__MENU(New CLE__APP)
        Dim oCleArti As New ArticleWineEditor
        oCleArti.Init(oMenu, New WineArticleStore)
        Dim frm As New FROMGARTI
        frm.Init(oMenu, oCleArti, If(Environment.GetEnvironmentVariable("SYTAVAN_DITTA"), "DEMO"))
        frm.ShowDialog()
    End Sub

End Module
