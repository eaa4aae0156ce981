' Brings an existing SQL database schema up to date in one pass of repeatable steps, run from the
' login form, with progress shown on ProgressBar1. Each step puts a probe SELECT into the shared
' field m_strSQL and calls ReadOnline8. When that call throws, the Catch branch puts ALTER TABLE
' or UPDATE statements into the same field and runs each one through WriteOnline, so a step
' changes the database only when its probe fails. Added columns are probed directly, and dropped
' columns are probed with the test reversed. Changes that leave no new column behind, such as
' widening a column or copying data, probe a marker column in DBChanges or DBChanges1 that the
' step adds as its last statement. Because m_strSQL is overwritten before every call, each
' statement must be assigned immediately before the ReadOnline8 or WriteOnline call that consumes
' it.
Imports System.IO
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32
Imports IWshRuntimeLibrary
Imports File = System.IO.File

Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On a database where every probed column already exists and every dropped column is already
    ''' gone, a run only re-probes and advances the progress bar. Any exception from a probe, not
    ''' only an unknown-column error, sends that step into its Catch branch. If WriteOnline raises
    ''' inside a Catch block, nothing here catches it, so the exception leaves the method and the
    ''' remaining steps are skipped.
    ''' </summary>
    Private Sub UpdateOnline8()
        ' Loop index into strDEL; it only ever takes the values 1 and 2.
        Dim x As Short
        ' An upper bound of 2 gives indices 0 to 2; index 0 stays Nothing and only 1 and 2 are
        ' read.
        Dim strDEL(2) As String

        strDEL(1) = ""
        ' The suffix is appended to table names, so "Creditors" & strDEL(2) gives CreditorsH,
        ' while the empty strDEL(1) leaves the base name unchanged.
        strDEL(2) = "H"

        ' Each pass handles one table, Creditors first and then CreditorsH, so one table can
        ' already have the column while the other still gets it.
        For x = 1 To 2
            Try
                ' The return of ReadOnline8 is discarded here; only whether the call throws
                ' decides whether the Catch runs.
                m_strSQL = "SELECT CreditorID FROM Creditors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                ' The new varchar(34) column is NULL in every existing row, which is why the
                ' UPDATE below copies IdNumber into it straight away.
                m_strSQL = "ALTER TABLE Creditors" & strDEL(x) & " ADD CreditorID varchar(34);"
                WriteOnline()
                m_strSQL = "UPDATE Creditors" & strDEL(x) & " SET CreditorID = IdNumber;"
                WriteOnline()
            End Try
            ' The counter advances once per table processed and wraps when it passes m_shoBarMax.
            ' With m_shoBarMax at 100, a counter of 100 becomes 101 and is reset to 0, so the
            ' value never grows past m_shoBarMax.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ' Refresh repaints the bar immediately, and DoEvents lets the form handle pending
            ' messages between the blocking database calls. The wait cursor is set again every
            ' time because message processing can bring back the normal cursor.
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' CreditorID2 is also seeded from IdNumber, so both new columns start equal to IdNumber in
        ' every row that existed when they were added.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT CreditorID2 FROM Creditors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Creditors" & strDEL(x) & " ADD CreditorID2 varchar(34);"
                WriteOnline()
                m_strSQL = "UPDATE Creditors" & strDEL(x) & " SET CreditorID2 = IdNumber;"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next

        ' A data-only step: the probe looks for the marker column Percent20120210 in DBChanges
        ' rather than for anything the step changes.
        Try
            m_strSQL = "SELECT Percent20120210 FROM DBChanges;"
            ReadOnline8()
        Catch ex As Exception
            ' Copies PercentPrincipal into JC_Fee for every row of Judgment only; JudgmentH is not
            ' touched. The copy runs before the marker is added, so the marker exists only once
            ' this WriteOnline has returned.
            m_strSQL = "UPDATE Judgment SET JC_Fee = PercentPrincipal;"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD Percent20120210 varChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' Judgment01 and Collection01 are set true in all existing rows after being added. The
        ' later PreferencesSearches flags get no UPDATE, so they stay NULL in existing rows.
        Try
            m_strSQL = "SELECT Judgment01 FROM PreferencesSearches;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesSearches ADD Judgment01 bit;"
            WriteOnline()
            ' SQL Server converts the string 'True' to 1 when it is assigned to a bit column.
            m_strSQL = "UPDATE PreferencesSearches SET Judgment01 = 'True';"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' Same add-then-fill pattern as Judgment01, giving every existing PreferencesSearches row
        ' Collection01 = 1.
        Try
            m_strSQL = "SELECT Collection01 FROM PreferencesSearches;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesSearches ADD Collection01 bit;"
            WriteOnline()
            m_strSQL = "UPDATE PreferencesSearches SET Collection01 = 'True';"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' AddressKnown01, like PaymentsMade01, ActiveExecution01, OnWelfare01 and IsDeadEnd01
        ' after it, is added with no default and no UPDATE, so existing rows hold NULL rather than
        ' 0.
        Try
            m_strSQL = "SELECT AddressKnown01 FROM PreferencesSearches;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesSearches ADD AddressKnown01 bit;"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT PaymentsMade01 FROM PreferencesSearches;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesSearches ADD PaymentsMade01 bit;"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT ActiveExecution01 FROM PreferencesSearches;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesSearches ADD ActiveExecution01 bit;"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT OnWelfare01 FROM PreferencesSearches;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesSearches ADD OnWelfare01 bit;"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT IsDeadEnd01 FROM PreferencesSearches;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE PreferencesSearches ADD IsDeadEnd01 bit;"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' The test is reversed for a removal: if the SELECT succeeds, Checklandlord still exists
        ' and the DROP runs. If the column is already gone, the SELECT throws and the empty Catch
        ' skips the drop. A failure of the DROP itself is also swallowed.
        Try
            m_strSQL = "SELECT Checklandlord FROM PreferencesOther;"
            ReadOnline8()
            m_strSQL = "ALTER TABLE PreferencesOther DROP COLUMN Checklandlord;"
            WriteOnline()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' Need_Landlord is removed in the same way, from Debtors and DebtorsH separately, so
        ' either table can already lack the column without affecting the other.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT Need_Landlord FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " DROP COLUMN Need_Landlord;"
                WriteOnline()
            Catch ex As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' ContractsOut is added to Judgment and JudgmentH as bit with no UPDATE, leaving NULL in
        ' existing rows.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT ContractsOut FROM Judgment" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDEL(x) & " ADD ContractsOut bit;"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' The next four steps add FTPUsername, FTPPassword, FTPServer and HttpServer to
        ' AttachedDocuments. Each is probed on its own, so a database that already has some of
        ' them only gets the missing ones.
        Try
            m_strSQL = "SELECT FTPUsername FROM AttachedDocuments;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD FTPUsername varchar(60);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' varchar(60), the same length as FTPUsername.
        Try
            m_strSQL = "SELECT FTPPassword FROM AttachedDocuments;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD FTPPassword varchar(60);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT FTPServer FROM AttachedDocuments;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD FTPServer varchar(255);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT HttpServer FROM AttachedDocuments;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD HttpServer varchar(255);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' Unlike the PreferencesSearches flags, IsLoanMod is filled with 'False', which becomes 0,
        ' in every existing row.
        Try
            m_strSQL = "SELECT IsLoanMod FROM AttachedDocuments;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD IsLoanMod bit;"
            WriteOnline()
            m_strSQL = "UPDATE AttachedDocuments SET IsLoanMod = 'False';"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' The same four columns, with the same lengths as in AttachedDocuments, are added to
        ' DeleteDocsLater, each probed independently.
        Try
            m_strSQL = "SELECT FTPUsername FROM DeleteDocsLater;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DeleteDocsLater ADD FTPUsername varchar(60);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT FTPPassword FROM DeleteDocsLater;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DeleteDocsLater ADD FTPPassword varchar(60);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT FTPServer FROM DeleteDocsLater;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DeleteDocsLater ADD FTPServer varchar(255);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT HttpServer FROM DeleteDocsLater;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE DeleteDocsLater ADD HttpServer varchar(255);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' LocalPath is dropped from AttachedDocuments only when the probe shows it is still there;
        ' errors from the probe or the drop are ignored.
        Try
            m_strSQL = "SELECT LocalPath FROM AttachedDocuments;"
            ReadOnline8()
            m_strSQL = "ALTER TABLE AttachedDocuments DROP COLUMN LocalPath;"
            WriteOnline()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' LastPayDate is added as DateTime with no value filled in, so existing Garnishments rows
        ' hold NULL.
        Try
            m_strSQL = "SELECT LastPayDate FROM Garnishments;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishments ADD LastPayDate DateTime;"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' Widening a column leaves no new column to probe, so this step relies on the marker
        ' Other20120530 in DBChanges. The marker is added only after Subprime2.Other1 has been
        ' changed to VarChar(Max).
        Try
            m_strSQL = "SELECT Other20120530 FROM DBChanges;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Subprime2 ALTER COLUMN Other1 VarChar(Max);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD Other20120530 varChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' Builds Garnishees.Notes from Other1 and Other2 once, guarded by the marker
        ' Notes20120604. The column is added first, then filled, then the marker is added.
        Try
            m_strSQL = "SELECT Notes20120604 FROM DBChanges;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishees ADD Notes VarChar(Max);"
            WriteOnline()
            ' With SQL Server's default NULL handling, + yields NULL when either part is NULL.
            ' Other1 'A' with Other2 'B' gives 'A  B', and ISNULL turns a NULL part into an empty
            ' string, so Other1 'A' with a NULL Other2 gives 'A  '.
            m_strSQL = "UPDATE Garnishees SET Notes = ISNULL(Other1, '') + '  ' + ISNULL(Other2, '');"
            WriteOnline()
            ' Because the marker comes last, the probe keeps failing and the step is attempted
            ' again on the next run until the fill has completed.
            m_strSQL = "ALTER TABLE DBChanges ADD Notes20120604 varChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' From here the widening steps keep their markers in DBChanges1, one per column
        ' (GarLen201206041 to GarLen201206049), so each widened column is recorded on its own.
        Try
            m_strSQL = "SELECT GarLen201206041 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            ' This step and the next three widen Garnishments columns (GarnisheeName,
            ' GarnisheeContact, GarnisheeAddress1, GarnisheeAddress2) to VarChar(80).
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeName VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206041 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' The alter runs before its marker is added, so a marker in DBChanges1 is only created
        ' after its ALTER COLUMN has returned.
        Try
            m_strSQL = "SELECT GarLen201206042 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeContact VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206042 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT GarLen201206043 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeAddress1 VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206043 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT GarLen201206044 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeAddress2 VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206044 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' The last five marker steps widen Garnishees columns (ListName, FullName, Contact,
        ' Address1, Address2) to VarChar(80), each waiting on its own marker.
        Try
            m_strSQL = "SELECT GarLen201206045 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN ListName VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206045 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT GarLen201206046 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN FullName VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206046 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT GarLen201206047 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Contact VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206047 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            ' Same pattern for Garnishees.Address1 with marker GarLen201206048.
            m_strSQL = "SELECT GarLen201206048 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Address1 VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206048 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        Try
            m_strSQL = "SELECT GarLen201206049 FROM DBChanges1;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Address2 VarChar(80);"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges1 ADD GarLen201206049 VarChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' Widens Plain1Address in Judgment and JudgmentH to varChar(70). The marker name takes the
        ' same suffix as the table, so the loop records AddressLen201207311 for Judgment and
        ' AddressLen201207311H for JudgmentH, and each table's widening is tracked on its own.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT AddressLen201207311" & strDEL(x) & " FROM DBChanges1;"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDEL(x) & " ALTER COLUMN Plain1Address varChar(70);"
                WriteOnline()
                m_strSQL = "ALTER TABLE DBChanges1 ADD AddressLen201207311" & strDEL(x) & " varChar(1);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' Plain2Address uses markers AddressLen201207312 and AddressLen201207312H. The loops that
        ' follow handle Plain3Address, Def1Address, Def2Address and Def3Address, each with the
        ' next final digit in its marker name.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT AddressLen201207312" & strDEL(x) & " FROM DBChanges1;"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDEL(x) & " ALTER COLUMN Plain2Address varChar(70);"
                WriteOnline()
                m_strSQL = "ALTER TABLE DBChanges1 ADD AddressLen201207312" & strDEL(x) & " varChar(1);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        For x = 1 To 2
            Try
                m_strSQL = "SELECT AddressLen201207313" & strDEL(x) & " FROM DBChanges1;"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDEL(x) & " ALTER COLUMN Plain3Address varChar(70);"
                WriteOnline()
                m_strSQL = "ALTER TABLE DBChanges1 ADD AddressLen201207313" & strDEL(x) & " varChar(1);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        For x = 1 To 2
            Try
                m_strSQL = "SELECT AddressLen201207314" & strDEL(x) & " FROM DBChanges1;"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDEL(x) & " ALTER COLUMN Def1Address varChar(70);"
                WriteOnline()
                m_strSQL = "ALTER TABLE DBChanges1 ADD AddressLen201207314" & strDEL(x) & " varChar(1);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' Def2Address, with markers AddressLen201207315 and AddressLen201207315H.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT AddressLen201207315" & strDEL(x) & " FROM DBChanges1;"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDEL(x) & " ALTER COLUMN Def2Address varChar(70);"
                WriteOnline()
                m_strSQL = "ALTER TABLE DBChanges1 ADD AddressLen201207315" & strDEL(x) & " varChar(1);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        For x = 1 To 2
            Try
                m_strSQL = "SELECT AddressLen201207316" & strDEL(x) & " FROM DBChanges1;"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDEL(x) & " ALTER COLUMN Def3Address varChar(70);"
                WriteOnline()
                m_strSQL = "ALTER TABLE DBChanges1 ADD AddressLen201207316" & strDEL(x) & " varChar(1);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' Sets OriginalAccountStatus in Judgment from its Judgment and Collection flags, guarded
        ' by the marker UpdateStatus20120801. The two UPDATEs run in order, so a row with both
        ' flags true first gets 'J' and then 'C', ending as 'C'. A row with neither flag keeps its
        ' previous value.
        Try
            m_strSQL = "SELECT UpdateStatus20120801 FROM DBChanges;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "UPDATE Judgment SET OriginalAccountStatus = 'J' WHERE Judgment = 'true';"
            WriteOnline()
            m_strSQL = "UPDATE Judgment SET OriginalAccountStatus = 'C' WHERE Collection = 'true';"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD UpdateStatus20120801 varChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' JudgmentH gets the same two updates, in the same order, under its own marker
        ' UpdateStatusH20120801 in DBChanges, so the two tables are tracked separately without a
        ' strDEL loop.
        Try
            m_strSQL = "SELECT UpdateStatusH20120801 FROM DBChanges;"
            ReadOnline8()
        Catch ex As Exception
            m_strSQL = "UPDATE JudgmentH SET OriginalAccountStatus = 'J' WHERE Judgment = 'true';"
            WriteOnline()
            m_strSQL = "UPDATE JudgmentH SET OriginalAccountStatus = 'C' WHERE Collection = 'true';"
            WriteOnline()
            m_strSQL = "ALTER TABLE DBChanges ADD UpdateStatusH20120801 varChar(1);"
            WriteOnline()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        Cursor.Current = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()


        ' ESearchDate3 is added as datetime to Debtors and DebtorsH with no value filled in.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT ESearchDate3 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD ESearchDate3 datetime;"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' ESearchDate4 follows the same pattern as ESearchDate3.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT ESearchDate4 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD ESearchDate4 datetime;"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' DoEmployment3 is set true in every row present when it is added. No default is declared,
        ' so rows inserted later get NULL unless the insert supplies a value.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT DoEmployment3 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD DoEmployment3 bit;"
                WriteOnline()
                m_strSQL = "UPDATE Debtors" & strDEL(x) & " SET DoEmployment3 = 'True';"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' DoEmployment4 is handled the same way as DoEmployment3: added as bit, then set true for
        ' existing rows of each table.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT DoEmployment4 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD DoEmployment4 bit;"
                WriteOnline()
                m_strSQL = "UPDATE Debtors" & strDEL(x) & " SET DoEmployment4 = 'True';"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' EResultsDate3 and EResultsDate4 are stored as varchar(10) text, unlike the datetime
        ' ESearchDate columns above, and are left NULL.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT EResultsDate3 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD EResultsDate3 varchar(10);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        For x = 1 To 2
            Try
                m_strSQL = "SELECT EResultsDate4 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD EResultsDate4 varchar(10);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' DoSubPrime2 follows the DoEmployment pattern: added as bit, then set true for all
        ' existing Debtors and DebtorsH rows.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT DoSubPrime2 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD DoSubPrime2 bit;"
                WriteOnline()
                m_strSQL = "UPDATE Debtors" & strDEL(x) & " SET DoSubPrime2 = 'True';"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' SubSearchDate2 is added as varchar(10) to both tables with no fill.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT SubSearchDate2 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD SubSearchDate2 varchar(10);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next


        ' This is the final step. The method itself never sets the cursor back to the default, so
        ' after the return the wait cursor and the bar are as this last iteration left them.
        For x = 1 To 2
            Try
                m_strSQL = "SELECT SubPrimeDate2 FROM Debtors" & strDEL(x) & ";"
                ReadOnline8()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDEL(x) & " ADD SubPrimeDate2 varchar(10);"
                WriteOnline()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0

            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next

    End Sub

End Class
