Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class IpDischargeBillBLL
        'The patient's latest IP number, "" when none.
        Public Function GET_IPNO(ByVal patientNo As String) As String
            ' "Latest" means the newest ipd_date, and LIMIT 1 keeps just that admission. It is not
            ' limited to discharged admissions.
            Dim dt As DataTable = GetTable("SELECT ipno FROM ip_admission WHERE ptno = @p0 ORDER BY ipd_date DESC LIMIT 1", patientNo)
            Return If(dt.Rows.Count > 0, dt.Rows(0)("ipno").ToString(), "")
        End Function

        'The admission's row at the hospital, only once the patient is discharged; dmc_slno is the discharge bill, null when none.
        Public Function GET_IPADMISDATA(ByVal ipNo As String, ByVal hoCode As String) As DataTable
            ' The LEFT JOIN still yields a row when no discharge bill exists, with dmc_slno null.
            ' A patient not yet discharged, or an admission from another hospital, gives an empty
            ' table.
            Return GetTable("SELECT b.dmc_slno, a.pkc_status, p.salutn, p.ptc_ptname, p.ptc_loadd1, p.ptc_loadd2, p.ptc_loadd3, p.ptc_loadd4, p.age," &
                " a.bedno, a.docname, a.rmcatg, a.ipd_date, a.ipd_disc, a.pk_code" &
                " FROM ip_admission a JOIN patient p ON p.ptno = a.ptno LEFT JOIN discharge_bill b ON b.ipno = a.ipno" &
                " WHERE a.ipno = @p0 AND a.ho_code = @p1 AND a.ipd_disc IS NOT NULL", ipNo, hoCode)
        End Function

        'The admission's saved packages (of pkCode when it is not ""), dates as dd/MM/yyyy.
        Public Function GetPatientPackageDetails(ByVal ipNo As String, ByVal patientNo As String, ByVal pkCode As String, ByVal hoCode As String) As DataTable
            ' The slno values 1, 2, … follow start date and then code, not insertion order.
            ' Passing "" for pkCode makes @p1 = '' true, which lists every package. The dates come
            ' back as text, not as Date values.
            Return GetTable("SELECT row_number() OVER (ORDER BY pp.stdate, pp.pk_code) AS slno, pp.pk_code, pk.pkc_desc, pp.amount," &
                " to_char(pp.stdate, 'DD/MM/YYYY') AS stdate, pp.duration, to_char(pp.enddate, 'DD/MM/YYYY') AS enddate" &
                " FROM patient_package pp JOIN package pk ON pk.pk_code = pp.pk_code" &
                " WHERE pp.ipno = @p0 AND (@p1 = '' OR pp.pk_code = @p1) ORDER BY slno", ipNo, pkCode)
        End Function

        'Billed amounts of the admission per package.
        Public Function GetPackageBillingAmountDetails(ByVal ipNo As String, ByVal pkCode As String) As DataTable
            ' Items with no pk_code are left out. For example, two PK01 items of 5000 and 2500
            ' give one row: PK01 with 7500. An admission with no packaged items gives no rows.
            Return GetTable("SELECT pk_code, sum(amount) AS amount FROM ip_bill_item" &
                " WHERE ipno = @p0 AND pk_code IS NOT NULL GROUP BY pk_code", ipNo)
        End Function

        'Replaces the admission's saved packages by the list: "True" when saved, else "False".
        Public Function SavePatientPackageDetails(ByVal packages As List(Of PatientPackageDto)) As String
            ' Any exception is logged and reported as "False". This includes an empty list, where
            ' packages(0) throws.
            Try
                ' If anything throws before Commit, disposing the uncommitted transaction rolls it
                ' back, so the previously saved packages remain.
                Using con = OpenConnection(), tran = con.BeginTransaction()
                    ' Only the first item's Ipno is used for the delete, so every item in the list
                    ' must belong to that same admission.
                    NewCommand(con, "DELETE FROM patient_package WHERE ipno = @p0", packages(0).Ipno).ExecuteNonQuery()
                    For Each pack As PatientPackageDto In packages
                        ' .Date drops the time of day, so only calendar days are stored.
                        NewCommand(con, "INSERT INTO patient_package (ipno, ptno, pk_code, stdate, duration, enddate, amount) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                            pack.Ipno, pack.Ptno, pack.Pkcode, pack.StartDate.Date, pack.Duration, pack.EndDate.Date, pack.PknAmount).ExecuteNonQuery()
                    Next
                    tran.Commit()
                End Using
                Return "True"
            Catch ex As Exception
                Dim _genFun As New GenFunction
                ' userName and formName are passed empty, so those fields of the log line are
                ' blank.
                _genFun.AddToLogFile("Method : SavePatientPackageDetails , Exception: " & ex.Message, ex, "", "")
                Return "False"
            End Try
        End Function
    End Class
End Namespace
