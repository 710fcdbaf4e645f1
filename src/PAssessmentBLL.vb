Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Reads the assessments of in-patients and their running bills from the database named by the
    ''' "CAS" connection string in web.config.
    ''' </summary>
    Public Class PAssessmentBLL
        Private ReadOnly ConnectionString As String = ConfigurationManager.ConnectionStrings("CAS").ConnectionString

        ''' <summary>
        ''' Returns the final (latest) assessment of each admission of HoCode that is not yet
        ''' discharged. A non-empty PtNo or IpNo keeps only that patient or admission.
        ''' </summary>
        Public Function GetFinalAssessmentOfInPatients(ByVal PtNo As String, ByVal HoCode As String, ByVal IpNo As String) As DataTable
            Dim dtData As New DataTable
            Using con As New NpgsqlConnection(ConnectionString)
                Using da As New NpgsqlDataAdapter("SELECT DISTINCT ON (ad.ip_no) pa.pan_code, ad.pt_no, ad.ip_no, pa.pad_asmtdate, pa.pac_assessmentpending, " &
                        "pa.pac_paycash, pt.ptc_ptname, pa.pan_estamount, pa.pan_total, pa.pan_pnroomdays, rc.rcc_desc, pa.pan_approvalamt " &
                        "FROM ip_admission ad JOIN pan_assessment pa ON pa.ip_no = ad.ip_no JOIN ptc_patient pt ON pt.pt_no = ad.pt_no " &
                        "LEFT JOIN rcc_roomcategory rc ON rc.rcc_code = ad.rcc_code " &
                        "WHERE ad.ho_code = @HoCode AND ad.discharge_date IS NULL AND (@PtNo = '' OR ad.pt_no = @PtNo) AND (@IpNo = '' OR ad.ip_no = @IpNo) " &
                        "ORDER BY ad.ip_no, pa.pad_asmtdate DESC, pa.pan_code DESC", con)
                    da.SelectCommand.Parameters.AddWithValue("HoCode", HoCode)
                    da.SelectCommand.Parameters.AddWithValue("PtNo", PtNo)
                    da.SelectCommand.Parameters.AddWithValue("IpNo", IpNo)
                    da.Fill(dtData)
                End Using
            End Using
            Return dtData
        End Function

        ''' <summary>
        ''' Returns the running amount of the admission's bill: the charges posted to it up to and
        ''' including the day of UptoDate, 0 where there are none.
        ''' </summary>
        Public Function GetApproxAmountUptoDate(ByVal IpNo As String, ByVal UptoDate As Date, ByVal HoCode As String) As Decimal
            Using con As New NpgsqlConnection(ConnectionString)
                Using cmd As New NpgsqlCommand("SELECT COALESCE(SUM(ch.amount), 0) FROM ip_charge ch JOIN ip_admission ad ON ad.ip_no = ch.ip_no " &
                        "WHERE ch.ip_no = @IpNo AND ad.ho_code = @HoCode AND ch.charge_date <= @UptoDate", con)
                    cmd.Parameters.AddWithValue("IpNo", IpNo)
                    cmd.Parameters.AddWithValue("HoCode", HoCode)
                    cmd.Parameters.AddWithValue("UptoDate", UptoDate.Date)
                    con.Open()
                    Return cmd.ExecuteScalar()
                End Using
            End Using
        End Function
    End Class
End Namespace
