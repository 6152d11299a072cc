Imports System.Data.SqlClient
Public Class DashboardExplore
    <Fact>
    Public Sub Explore()
        Session.Login()
        Dim ls_Tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim P = Function(n As String, v As Object) New SqlParameter(n, v)
        Dim ll_Prod = clsDataStore.Access.InsertStatement("INSERT INTO Product (prodName, ProdIsActive) VALUES (@n, 1)", {P("@n", "Prod " & ls_Tag)})
        Dim ll_Tax = clsDataStore.Access.InsertStatement("INSERT INTO Tax (taxName, TaxIsActive, TaxPercentage) VALUES (@n, 1, 10)", {P("@n", "Tax " & ls_Tag)})
        Dim ll_Enq = clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, enqDate, enqAmount, enqStatus_syscID, enqStatusDate, enqBookedAmount) VALUES (@n, 1, @d, 1000, 1, @d, 700)", {P("@n", "Lead " & ls_Tag), P("@d", Today)})
        Dim ll_qh = clsDataStore.Access.InsertStatement("INSERT INTO QuotationHeader (qhName, empID, enqID, qhDate, qhgrossamount, qhtaxamount, qhNetAmount, qhNo) VALUES (@n, 1, @e, @d, 1000, 95, 1045, 9001)", {P("@n", "Quot " & ls_Tag), P("@e", ll_Enq), P("@d", Today)})
        clsDataStore.Access.InsertStatement("INSERT INTO QuotationDetails (qhID, prodID, qdQty, qdRate, qdDiscountAmount, qdAmount) VALUES (@q, @p, 4, 250, 50, 950)", {P("@q", ll_qh), P("@p", ll_Prod)})
        clsDataStore.Access.InsertStatement("INSERT INTO QuotationTax (qhID, taxID, qtaxAmount, qtaxPercentage, qtaxTaxableAmount) VALUES (@q, @t, 95, 10, 950)", {P("@q", ll_qh), P("@t", ll_Tax)})
        Dim lo_Out As New System.Text.StringBuilder
        lo_Out.AppendLine("tag " & ls_Tag)
        For Each lo_T In New Type() {GetType(frmDash_Org), GetType(frmDash_Org_Pro), GetType(frmDash_Org_Std), GetType(frmDash_Org_Bas), GetType(frmDash_Org_Lite), GetType(frmDash_My), GetType(frmDash_My_Pro), GetType(frmDash_Team)}
            Dim lo_F As Form = Nothing
            Dim lo_M = Ui.Run(Sub()
                                  lo_F = DirectCast(Activator.CreateInstance(lo_T), Form)
                                  lo_F.MdiParent = BasCommon.ow_Main
                                  lo_F.Show()
                              End Sub, DialogResult.OK)
            lo_Out.AppendLine("== " & lo_T.Name & " msgs: " & String.Join(" || ", lo_M))
            For Each lo_C In wf_All(lo_F)
                If TypeOf lo_C Is Infragistics.Win.UltraWinChart.UltraChart Then
                    Dim lo_D = TryCast(DirectCast(lo_C, Infragistics.Win.UltraWinChart.UltraChart).DataSource, DataTable)
                    lo_Out.AppendLine("  chart " & lo_C.Name & ": " & If(lo_D Is Nothing, "Nothing", lo_D.Rows.Count & " rows; cols " & String.Join(",", lo_D.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))))
                    If lo_D IsNot Nothing Then
                        For Each r As DataRow In lo_D.Rows
                            lo_Out.AppendLine("     " & String.Join(" | ", r.ItemArray.Select(Function(x) Convert.ToString(x))))
                        Next
                    End If
                ElseIf TypeOf lo_C Is Label AndAlso lo_C.Name.StartsWith("lbl") Then
                    lo_Out.AppendLine("  " & lo_C.Name & "=" & lo_C.Text)
                ElseIf TypeOf lo_C Is DataGridView Then
                    Dim lo_G = DirectCast(lo_C, DataGridView)
                    lo_Out.AppendLine("  grid " & lo_C.Name & ": " & lo_G.Rows.Count)
                    For Each r As DataGridViewRow In lo_G.Rows
                        lo_Out.AppendLine("     " & String.Join(" | ", r.Cells.Cast(Of DataGridViewCell).Select(Function(x) Convert.ToString(x.Value))))
                    Next
                End If
            Next
            Ui.Run(Sub() lo_F.Close(), DialogResult.OK)
        Next
        IO.File.WriteAllText("/tmp/dash_explore.txt", lo_Out.ToString())
    End Sub
    Private Function wf_All(c As Control) As IEnumerable(Of Control)
        Dim l As New List(Of Control)
        For Each x As Control In c.Controls
            l.Add(x) : l.AddRange(wf_All(x))
        Next
        Return l
    End Function
End Class
