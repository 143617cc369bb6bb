' When the form loads, sets the local report's txtparam parameter from whichever option is
' selected on Form_therd, then redraws the report. Each radio button maps to one string value on
' Form_therd, except RadAllreport, which takes the text of TextOther.
Imports Microsoft.Reporting.WinForms

Public Class Form_Report

    Private Sub Form_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The checks run in sequence with no Else, so if several options were checked each later
        ' block would overwrite the parameter and the last one would win. If none is checked, no
        ' parameter is set and RefreshReport is not called here.
        If Form_therd.RadsamTable.Checked = True Then
            ' The name txtparam must match a parameter declared in the report's definition.
            Dim para As New ReportParameter("txtparam", Form_therd.samTable)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If

        If Form_therd.RaddfrTable.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.dfrTable)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If

        If Form_therd.RadsamFilde.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.samFilde)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If

        If Form_therd.RaddfrFilde.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.dfrFilde)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If

        If Form_therd.RadAllreport.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.TextOther.Text)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If
        If Form_therd.RadoldTable.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.oldTable)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If

        If Form_therd.RadnewTable.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.newTable)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If
        If Form_therd.RadoldFilde.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.oldFilde)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If
        If Form_therd.RadnewFilde.Checked = True Then
            Dim para As New ReportParameter("txtparam", Form_therd.newFilde)
            Me.ReportViewer1.LocalReport.SetParameters(para)
            Me.ReportViewer1.RefreshReport()
        End If
    End Sub
End Class
