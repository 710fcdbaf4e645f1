' Lists in-patient final assessments whose approximate amount to date has grown past a limit, so
' staff can raise the rate or start a new assessment. A cash view keeps cash-paying patients whose
' amount exceeds the estimate, and a credit/insurance view keeps non-cash patients whose amount
' exceeds the approval amount. Page_Load, paging and the two radio buttons all rebuild the grid
' through LoadRateIncreaseList. The mode is held in no field, so paging reads it back from
' rdoCash. A row command sends the user to the assessment page for that row.
Imports System.Data
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls


Partial Public Class PAssessment_AssessmentRateIncreaseList
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Business-layer object that supplies both the assessment list and the per-patient approximate
    ''' amount used for filtering.
    ''' </summary>
    Dim _PassessBLL As New Cylaza.Mediware.CAS.Domain.PAssessmentBLL
    ''' <summary>
    ''' Helper that this page uses for session checks, client script injection and error logging.
    ''' </summary>
    Dim _GenFun As New GenFunction

    ''' <summary>
    ''' Runs only on the first request, so postbacks from paging or the radio buttons do their own
    ''' loading; it always starts in cash mode.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Page.IsPostBack Then
            ' Arriving with FrmPage=ASS shows a saved notice before the list loads.
            If Not IsNothing(Request("FrmPage")) Then
                If Request("FrmPage") = "ASS" Then
                    _GenFun.RunScript(Me, "ShowError('Info','Data Saved ')", True)
                End If
            End If

            LoadRateIncreaseList("CA")
        End If
    End Sub
    ''' <summary>
    ''' The list is rebuilt on every page change; any state other than rdoCash being checked is
    ''' treated as credit mode "CR".
    ''' </summary>
    Protected Sub grdRateIncGrid_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdRateIncGrid.PageIndexChanging
        grdRateIncGrid.PageIndex = e.NewPageIndex
        If rdoCash.Checked = True Then
            LoadRateIncreaseList("CA")
        Else
            LoadRateIncreaseList("CR")
        End If
    End Sub
    ''' <summary>
    ''' Type "CA" selects cash filtering, and any other value selects the credit/insurance branch;
    ''' it fetches every final assessment, copies matching rows into a new table, then binds it and
    ''' switches columns 8 and 9.
    ''' </summary>
    Private Sub LoadRateIncreaseList(ByVal Type As String)
        Try
            _GenFun.CheckSession()
            Dim dtListData As New DataTable
            ' Session("HoCode") must be set, because a missing value fails on ToString and lands
            ' in the Catch block.
            dtListData = _PassessBLL.GetFinalAssessmentOfInPatients("", Session("HoCode").ToString.Trim, "")
            If dtListData.Rows.Count > 0 Then
                Dim dtGridData As New DataTable
                dtGridData.Columns.Add("Sl_No")
                dtGridData.Columns.Add("PAN_CODE")
                dtGridData.Columns.Add("PT_NO")
                dtGridData.Columns.Add("IP_NO")
                dtGridData.Columns.Add("PAD_ASMTDATE")
                dtGridData.Columns.Add("Cur_AprAmt")
                dtGridData.Columns.Add("PAC_ASSESSMENTPENDING")
                dtGridData.Columns.Add("PTC_PTNAME")
                dtGridData.Columns.Add("PAN_ESTAMOUNT")
                dtGridData.Columns.Add("PAN_TOTAL")
                dtGridData.Columns.Add("PAN_PNROOMDAYS")
                dtGridData.Columns.Add("RCC_DESC")
                dtGridData.Columns.Add("AssStatDesc")
                dtGridData.Columns.Add("ApprAmt")
                ' Counts only the rows that are kept, so Sl_No runs 1..n over the shown rows and
                ' not over the source rows.
                Dim _Cnt As Integer = 0
                If Type = "CA" Then
                    ' Held as Long, so any fraction in the returned amount is dropped before it is
                    ' compared.
                    Dim _Amount As Long
                    For Each _Data As DataRow In dtListData.Rows
                        ' One business call per source row, made with the current time, so a long
                        ' list means many calls.
                        _Amount = _PassessBLL.GetApproxAmountUptoDate(_Data.Item("IP_NO").ToString.Trim, Date.Now, Session("HoCode"))
                        ' Cash rule, for example estimate 50000, amount 62000 and PAC_PAYCASH "Y"
                        ' keeps the row; an amount equal to the estimate does not.
                        If _Data.Item("PAN_ESTAMOUNT") < _Amount AndAlso _Data.Item("PAC_PAYCASH") = "Y" Then ' EstAmount < CurrentAmount
                            _Cnt = _Cnt + 1
                            Dim _NewRow As DataRow = dtGridData.NewRow
                            _NewRow.Item("Sl_No") = _Cnt
                            _NewRow.Item("PAN_CODE") = _Data.Item("PAN_CODE")
                            _NewRow.Item("PT_NO") = _Data.Item("PT_NO")
                            _NewRow.Item("IP_NO") = _Data.Item("IP_NO")
                            _NewRow.Item("PAD_ASMTDATE") = _Data.Item("PAD_ASMTDATE")
                            _NewRow.Item("PAC_ASSESSMENTPENDING") = _Data.Item("PAC_ASSESSMENTPENDING")
                            _NewRow.Item("PTC_PTNAME") = _Data.Item("PTC_PTNAME")
                            _NewRow.Item("PAN_ESTAMOUNT") = _Data.Item("PAN_ESTAMOUNT")
                            _NewRow.Item("PAN_TOTAL") = _Data.Item("PAN_TOTAL")
                            _NewRow.Item("PAN_PNROOMDAYS") = _Data.Item("PAN_PNROOMDAYS")
                            _NewRow.Item("RCC_DESC") = _Data.Item("RCC_DESC")
                            _NewRow.Item("Cur_AprAmt") = _Amount
                            If _NewRow.Item("PAC_ASSESSMENTPENDING") = "Y" Then
                                _NewRow.Item("AssStatDesc") = "Pending"
                            Else
                                _NewRow.Item("AssStatDesc") = "Completed"
                            End If
                            ' No approval amount applies to cash patients, so zero is shown.
                            _NewRow.Item("ApprAmt") = 0
                            dtGridData.Rows.Add(_NewRow)
                            dtGridData.AcceptChanges()
                        End If
                    Next
                Else
                    For Each _Data As DataRow In dtListData.Rows
                        Dim _ApprAmt As Double = 0
                        ' A null approval becomes 0, which then fails the "> 0" test below, so
                        ' patients with no approval are never listed.
                        _ApprAmt = IIf(IsDBNull(_Data.Item("PAN_APPROVALAMT")), 0, _Data.Item("PAN_APPROVALAMT"))
                        Dim _Amount As Long = _PassessBLL.GetApproxAmountUptoDate(_Data.Item("IP_NO").ToString.Trim, Date.Now, Session("HoCode"))
                        ' Credit rule, for example approval 40000, amount 45000 and PAC_PAYCASH
                        ' "N" keeps the row; approval 45000 or more, or a cash payer, drops it.
                        If (_ApprAmt > 0 AndAlso _ApprAmt < _Amount) And _Data.Item("PAC_PAYCASH") <> "Y" Then
                            _Cnt = _Cnt + 1
                            Dim _NewRow As DataRow = dtGridData.NewRow
                            _NewRow.Item("Sl_No") = _Cnt
                            _NewRow.Item("PAN_CODE") = _Data.Item("PAN_CODE")
                            _NewRow.Item("PT_NO") = _Data.Item("PT_NO")
                            _NewRow.Item("IP_NO") = _Data.Item("IP_NO")
                            _NewRow.Item("PAD_ASMTDATE") = _Data.Item("PAD_ASMTDATE")
                            _NewRow.Item("PAC_ASSESSMENTPENDING") = _Data.Item("PAC_ASSESSMENTPENDING")
                            _NewRow.Item("PTC_PTNAME") = _Data.Item("PTC_PTNAME")
                            _NewRow.Item("PAN_ESTAMOUNT") = _Data.Item("PAN_ESTAMOUNT")
                            _NewRow.Item("PAN_TOTAL") = _Data.Item("PAN_TOTAL")
                            _NewRow.Item("PAN_PNROOMDAYS") = _Data.Item("PAN_PNROOMDAYS")
                            _NewRow.Item("RCC_DESC") = _Data.Item("RCC_DESC")
                            _NewRow.Item("Cur_AprAmt") = _Amount
                            If _NewRow.Item("PAC_ASSESSMENTPENDING") = "Y" Then
                                _NewRow.Item("AssStatDesc") = "Pending"
                            Else
                                _NewRow.Item("AssStatDesc") = "Completed"
                            End If
                            _NewRow.Item("ApprAmt") = _ApprAmt
                            dtGridData.Rows.Add(_NewRow)
                            dtGridData.AcceptChanges()
                        End If
                    Next
                End If
                If dtGridData.Rows.Count > 0 Then
                    grdRateIncGrid.DataSource = dtGridData
                    grdRateIncGrid.DataBind()
                    ' Columns are switched by position in the grid markup (9 shown for cash, 8 for
                    ' credit), so reordering the grid's columns changes which one hides.
                    If Type = "CA" Then
                        grdRateIncGrid.Columns(8).Visible = False
                        grdRateIncGrid.Columns(9).Visible = True
                    Else
                        grdRateIncGrid.Columns(8).Visible = True
                        grdRateIncGrid.Columns(9).Visible = False
                    End If
                Else
                    ' Nothing matched the filter: the grid is emptied and the client-side info
                    ' panel is shown.
                    grdRateIncGrid.DataSource = Nothing
                    grdRateIncGrid.DataBind()
                    _GenFun.RunScript(Me, "$('#infodiv').show();", True)
                End If
            Else
                ' The source query returned no rows at all, so only the info panel is shown.
                _GenFun.RunScript(Me, "$('#infodiv').show();", True)
                Exit Sub
            End If
            Exit Sub
        Catch ex As Exception
            ' Logs the method name, message and request URL, then shows a generic error instead of
            ' rethrowing.
            _GenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            _GenFun.RunScript(Me, "ShowError('Error','Something Wrong Happens ')", True)
        End Try
    End Sub

    ''' <summary>
    ''' The CommandArgument of a "NewAss" command is passed as PAssNo, and the assessment page opens
    ''' in edit mode with NewAss=L.
    ''' </summary>
    Protected Sub grdRateIncGrid_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles grdRateIncGrid.RowCommand
        If e.CommandName = "NewAss" Then
            Response.Redirect("Assessment.aspx?PAssNo=" & e.CommandArgument.ToString.Trim & "&Mode=E" & "&NewAss=L")
        End If
    End Sub

    Protected Sub rdoCash_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoCash.CheckedChanged
        ' The label text explains the cash rule before the list reloads in "CA" mode.
        lblData.Text = "Based on probable amount in hospital by doctor"
        LoadRateIncreaseList("CA")
    End Sub

    Protected Sub rdoCrInsu_CheckedChanged(sender As Object, e As System.EventArgs) Handles rdoCrInsu.CheckedChanged
        ' The label text explains the credit/insurance rule before the list reloads in "CR" mode.
        lblData.Text = "Based on probable amount in hospital by corporate or insurance approval Amount"
        LoadRateIncreaseList("CR")
    End Sub
End Class
