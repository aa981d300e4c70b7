''' <summary>
''' Does a caller's part: puts a CtlGraph on a form, loads it with a few rows of money text and
''' shows it.
''' </summary>
Module Program
    Sub Main()
        Dim form As New Form With {.Text = "VPControls example", .ClientSize = New Size(904, 376)}
        Dim graph As New VPControls.CtlGraph With {.Dock = DockStyle.Fill}
        form.Controls.Add(graph)
        graph.ViewData = "Region~Q1~Q2~Q3^North~$1,200~800CR~$950^South~$700~$1,100~300DR^East~$450~$600~$1,500^"
        graph.Selection = "1|1|-1|3"
        graph.GraphTitle = "Sales by quarter"
        graph.Active = True
        Application.Run(form)
    End Sub
End Module
