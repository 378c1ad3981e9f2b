Module Program
    ''' <summary>Opens the notebook file given on the command line.</summary>
    <STAThread>
    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.Run(New MainForm(Notebook.Load(args(0))))
    End Sub
End Module
