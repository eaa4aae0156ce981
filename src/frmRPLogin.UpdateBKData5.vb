' Brings an existing database up to a newer layout, one guarded step after another. Most steps
' probe for a column with a SELECT through ReadBK5 and treat any exception as "column missing",
' then issue ALTER TABLE and sometimes UPDATE statements through WriteBK. Drop steps reverse this
' and remove a column only when its probe succeeds. Data conversions and type or length changes
' are guarded by marker columns in DBChanges or DBChanges1 instead, and each marker is added after
' its change so a later run skips that change. All SQL passes through the shared m_strSQL field,
' and after every step a shared counter advances ProgressBar1 and the message loop is pumped.
Partial Public Class frmRPLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ReadBK5 and WriteBK take no arguments here, so each statement is stored in m_strSQL right
    ''' before the call that uses it. The method returns nothing and reports progress only through
    ''' m_shoStatusBar and ProgressBar1. An exception raised by WriteBK inside any Catch block is
    ''' not handled by that same Try, so it would leave this method and skip every later step.
    ''' </summary>
    Private Sub UpdateBKData5()
        'For various Electronic Filing changes
        Dim sngI As Short
        ' Index 0 is never read, because every loop runs from 1 to 2. Slot 1 is an empty suffix
        ' and slot 2 is "H", so each loop applies its change to the plain table and then to the
        ' table whose name ends in H. With sngI = 2 the first probe becomes "SELECT CreditorID
        ' FROM CreditorsH;".
        Dim strDBType(2) As String
        strDBType(1) = ""
        strDBType(2) = "H"
        ' Each pass runs the same probe-then-add step against one table and has its own Try, so a
        ' column already present in Creditors does not stop it being added to CreditorsH. The
        ' progress bar advances once per pass, two steps per loop.
        For sngI = 1 To 2
            Try   'Creditors
                ' Only success or failure of this read matters, and its result is not used. Any
                ' exception, whatever its cause, is taken to mean CreditorID is absent and sends
                ' control to the Catch.
                m_strSQL = "SELECT CreditorID FROM Creditors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' The new column is 34-character text. The UPDATE below has to follow this ALTER
                ' because it writes into the column just created.
                m_strSQL = "ALTER TABLE Creditors" & strDBType(sngI) & " ADD COLUMN CreditorID char(34);"
                WriteBK()
                ' Every existing row gets its IdNumber copied into CreditorID. This runs only in
                ' the pass that created the column, so on a rerun the probe succeeds and later
                ' edits to CreditorID are left alone.
                m_strSQL = "UPDATE Creditors" & strDBType(sngI) & " SET CreditorID = IdNumber;"
                WriteBK()
            End Try
            ' The counter is shared by every step in this method. A value above m_shoBarMax wraps
            ' to 0. For example, with m_shoBarMax = 50 and the counter at 50, the increment gives
            ' 51 and the counter is reset, so the bar starts over instead of being given a value
            ' past that limit.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ' Because of the wrap above, the value assigned here is never larger than m_shoBarMax.
            ' Refresh repaints the bar at once instead of waiting for the next paint message.
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            ' This work runs on the form's own thread. Setting the wait cursor and calling
            ' DoEvents at every step lets queued window messages, repaints included, be handled
            ' between statements, so the window does not freeze until the whole sequence ends.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'Creditors
                ' This is the same probe-then-add pattern for a second identifier column. It is
                ' done in its own loop, so CreditorID2 is added even when CreditorID already
                ' existed.
                m_strSQL = "SELECT CreditorID2 FROM Creditors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Creditors" & strDBType(sngI) & " ADD COLUMN CreditorID2 char(34);"
                WriteBK()
                ' CreditorID2 also starts as a copy of IdNumber, so right after this step both new
                ' columns hold the same value on each existing row.
                m_strSQL = "UPDATE Creditors" & strDBType(sngI) & " SET CreditorID2 = IdNumber;"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        Try   'DBChanges
            ' The marker column's value is never read; its existence alone records that the JC_Fee
            ' copy below has been done. A column probe on JC_Fee could not decide this, because
            ' the step changes data, not layout.
            m_strSQL = "SELECT Percent20120210 FROM DBChanges;"
            ReadBK5()
        Catch ex As Exception
            ' This sets JC_Fee to PercentPrincipal on every Judgment row. The step is not inside
            ' the suffix loop, so it works on Judgment alone.
            m_strSQL = "UPDATE Judgment SET JC_Fee = PercentPrincipal;"
            WriteBK()
            ' The marker is added after the copy has been issued. Once it exists, later runs skip
            ' the copy and keep any JC_Fee values changed since.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Percent20120210 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesSearches
            ' Eight flag columns are added to PreferencesSearches, each with its own probe, so a
            ' database holding only some of them gets only the missing ones.
            m_strSQL = "SELECT Judgment01 FROM PreferencesSearches;"
            ReadBK5()
        Catch ex As Exception
            ' Judgment01 and Collection01 are the only new flags here that are set to True on
            ' existing rows.
            m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN Judgment01 YesNo;"
            WriteBK()
            m_strSQL = "UPDATE PreferencesSearches SET Judgment01 = True;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesSearches
            m_strSQL = "SELECT Collection01 FROM PreferencesSearches;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same add-then-set-True step as Judgment01, applied to Collection01.
            m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN Collection01 YesNo;"
            WriteBK()
            m_strSQL = "UPDATE PreferencesSearches SET Collection01 = True;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesSearches
            m_strSQL = "SELECT AddressKnown01 FROM PreferencesSearches;"
            ReadBK5()
        Catch ex As Exception
            ' Unlike Judgment01 and Collection01, no UPDATE follows. Existing rows keep whatever
            ' value the database gives a newly added column.
            m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN AddressKnown01 YesNo;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesSearches
            m_strSQL = "SELECT PaymentsMade01 FROM PreferencesSearches;"
            ReadBK5()
        Catch ex As Exception
            ' Add only, with no initial value, like AddressKnown01.
            m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN PaymentsMade01 YesNo;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesSearches
            m_strSQL = "SELECT ActiveExecution01 FROM PreferencesSearches;"
            ReadBK5()
        Catch ex As Exception
            ' Add only, with no initial value.
            m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN ActiveExecution01 YesNo;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesSearches
            m_strSQL = "SELECT OnWelfare01 FROM PreferencesSearches;"
            ReadBK5()
        Catch ex As Exception
            ' Add only, with no initial value.
            m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN OnWelfare01 YesNo;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesSearches
            m_strSQL = "SELECT IsDeadEnd01 FROM PreferencesSearches;"
            ReadBK5()
        Catch ex As Exception
            ' This is the last flag added to PreferencesSearches. The next block reverses the
            ' pattern to remove a column.
            m_strSQL = "ALTER TABLE PreferencesSearches ADD COLUMN IsDeadEnd01 YesNo;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'PreferencesOther
            ' Here the probe works the other way: the DROP runs only when the SELECT succeeds.
            ' When Checklandlord is absent the probe throws, and the empty Catch skips the drop.
            ' Any exception from the DROP itself is also swallowed, so the method carries on in
            ' either case.
            m_strSQL = "SELECT Checklandlord FROM PreferencesOther;"
            ReadBK5()
            m_strSQL = "ALTER TABLE PreferencesOther DROP COLUMN Checklandlord;"
            WriteBK()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        For sngI = 1 To 2
            Try   'Debtors
                ' This is the probe-then-drop pattern once per table. Each pass has its own Try,
                ' so a missing Need_Landlord in Debtors does not prevent the drop from DebtorsH.
                m_strSQL = "SELECT Need_Landlord FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " DROP COLUMN Need_Landlord;"
                WriteBK()
            Catch ex As Exception
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'Judgment
                m_strSQL = "SELECT ContractsOut FROM Judgment" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' The flag is added to Judgment and JudgmentH with no UPDATE, so existing rows get
                ' no explicit value.
                m_strSQL = "ALTER TABLE Judgment" & strDBType(sngI) & " ADD COLUMN ContractsOut yesno;"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        Try
            ' Four text columns are added to AttachedDocuments one at a time: FTPUsername and
            ' FTPPassword at 60 characters, FTPServer and HttpServer at 255. Separate probes mean
            ' any that already exist are left untouched.
            m_strSQL = "SELECT FTPUsername FROM AttachedDocuments;"
            ReadBK5()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD COLUMN FTPUsername char(60);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try
            m_strSQL = "SELECT FTPPassword FROM AttachedDocuments;"
            ReadBK5()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD COLUMN FTPPassword char(60);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try
            m_strSQL = "SELECT FTPServer FROM AttachedDocuments;"
            ReadBK5()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD COLUMN FTPServer char(255);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try
            m_strSQL = "SELECT HttpServer FROM AttachedDocuments;"
            ReadBK5()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE AttachedDocuments ADD COLUMN HttpServer char(255);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try
            m_strSQL = "SELECT IsLoanMod FROM AttachedDocuments;"
            ReadBK5()
        Catch ex As Exception
            ' IsLoanMod is added and then set to False on every existing row, unlike the
            ' PreferencesSearches flags, which are set to True or left unset.
            m_strSQL = "ALTER TABLE AttachedDocuments ADD COLUMN IsLoanMod yesno;"
            WriteBK()
            m_strSQL = "UPDATE AttachedDocuments SET IsLoanMod = False;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'AttachedDocuments
            ' This is the probe-then-drop pattern again. LocalPath is removed only when it is
            ' present, and failures are ignored by the empty Catch.
            m_strSQL = "SELECT LocalPath FROM AttachedDocuments;"
            ReadBK5()
            m_strSQL = "ALTER TABLE AttachedDocuments DROP COLUMN LocalPath;"
            WriteBK()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'Garnishments
            m_strSQL = "SELECT LastPayDate FROM Garnishments;"
            ReadBK5()
        Catch ex As Exception
            ' LastPayDate is added as a date/time column. No UPDATE follows, so existing
            ' garnishments have no value in it.
            m_strSQL = "ALTER TABLE Garnishments ADD COLUMN LastPayDate DateTime;"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            ' A marker guards this step instead of a probe of Other1, because Subprime2.Other1
            ' exists both before and after its type changes. A SELECT on it would succeed either
            ' way and could not tell whether the change was made.
            m_strSQL = "SELECT Other20120530 FROM DBChanges;"
            ReadBK5()
        Catch ex As Exception
            ' Other1 becomes a memo (long text) column. The marker below is added only after this
            ' statement.
            m_strSQL = "ALTER TABLE Subprime2 ALTER COLUMN Other1 memo;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Other20120530 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            ' The marker decides whether to run, not a probe of Notes. Adding Notes and filling it
            ' from Other1 and Other2 happen together as one guarded step.
            m_strSQL = "SELECT Notes20120604 FROM DBChanges;"
            ReadBK5()
        Catch ex As Exception
            m_strSQL = "ALTER TABLE Garnishees ADD COLUMN Notes memo;"
            WriteBK()
            ' This copy must run before the Other1 and Other2 drops further down, because those
            ' drops would delete the text first. Notes becomes Other1, two spaces, then Other2, so
            ' "Main St" and "Suite 4" give "Main St  Suite 4". Jet's & operator treats a Null as
            ' an empty string, so text in either column is kept even when the other is Null.
            m_strSQL = "UPDATE Garnishees SET Notes = Other1 & '  ' & Other2;"
            WriteBK()
            ' The marker comes last, so a rerun repeats neither the new column nor the copy into
            ' it.
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN Notes20120604 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'Garnishees
            ' Other1 and Other2 are dropped in separate Try blocks. If Other1 is already gone, its
            ' probe fails silently and the Other2 drop below still runs.
            m_strSQL = "SELECT Other1 FROM Garnishees;"
            ReadBK5()
            m_strSQL = "ALTER TABLE Garnishees DROP COLUMN Other1;"
            WriteBK()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'Garnishees
            ' This is the same probe-then-drop pattern for Other2, the second source column of
            ' Notes.
            m_strSQL = "SELECT Other2 FROM Garnishees;"
            ReadBK5()
            m_strSQL = "ALTER TABLE Garnishees DROP COLUMN Other2;"
            WriteBK()
        Catch ex As Exception
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            ' Length changes keep their markers in DBChanges1, so the probe reads that table
            ' rather than DBChanges. A column probe could not tell the old length from the new
            ' one. Each ALTER COLUMN therefore has its own marker: nine in this run, covering four
            ' Garnishments columns and five Garnishees columns.
            m_strSQL = "SELECT GarLen201206041 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' GarnisheeName is set to 80-character text. The marker is added only after this
            ' statement.
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeName Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206041 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206042 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same Char(80) change for GarnisheeContact, with its own marker.
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeContact Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206042 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206043 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same Char(80) change for GarnisheeAddress1.
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeAddress1 Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206043 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206044 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same Char(80) change for GarnisheeAddress2, the last of the four
            ' Garnishments columns.
            m_strSQL = "ALTER TABLE Garnishments ALTER COLUMN GarnisheeAddress2 Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206044 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206045 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' From here the changes apply to Garnishees rather than Garnishments, with markers
            ' still in DBChanges1.
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN ListName Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206045 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206046 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same Char(80) change for FullName.
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN FullName Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206046 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206047 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same Char(80) change for Contact.
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Contact Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206047 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206048 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same Char(80) change for Address1.
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Address1 Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206048 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            m_strSQL = "SELECT GarLen201206049 FROM DBChanges1;"
            ReadBK5()
        Catch ex As Exception
            ' This is the same Char(80) change for Address2, the last of the five Garnishees
            ' columns.
            m_strSQL = "ALTER TABLE Garnishees ALTER COLUMN Address2 Char(80);"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN GarLen201206049 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        For sngI = 1 To 2
            Try   'DBChanges
                ' The suffix is added to the marker name as well as the table name. With sngI = 1
                ' the marker is AddressLen201207311, and with sngI = 2 it is AddressLen201207311H,
                ' both in DBChanges1. Judgment and JudgmentH are therefore recorded separately,
                ' and either can be done without the other.
                m_strSQL = "SELECT AddressLen201207311" & strDBType(sngI) & " FROM DBChanges1;"
                ReadBK5()
            Catch ex As Exception
                ' Plain1Address is set to 70-character text in the table chosen by the suffix.
                m_strSQL = "ALTER TABLE Judgment" & strDBType(sngI) & " ALTER COLUMN Plain1Address Char(70);"
                WriteBK()
                m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN AddressLen201207311" & strDBType(sngI) & " Char(1);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'DBChanges
                ' This is the same per-table marker scheme for Plain2Address. Across the six
                ' address loops, twelve markers are created, two per column.
                m_strSQL = "SELECT AddressLen201207312" & strDBType(sngI) & " FROM DBChanges1;"
                ReadBK5()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Judgment" & strDBType(sngI) & " ALTER COLUMN Plain2Address Char(70);"
                WriteBK()
                m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN AddressLen201207312" & strDBType(sngI) & " Char(1);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'DBChanges
                m_strSQL = "SELECT AddressLen201207313" & strDBType(sngI) & " FROM DBChanges1;"
                ReadBK5()
            Catch ex As Exception
                ' This is the same Char(70) change for Plain3Address.
                m_strSQL = "ALTER TABLE Judgment" & strDBType(sngI) & " ALTER COLUMN Plain3Address Char(70);"
                WriteBK()
                m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN AddressLen201207313" & strDBType(sngI) & " Char(1);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'DBChanges
                m_strSQL = "SELECT AddressLen201207314" & strDBType(sngI) & " FROM DBChanges1;"
                ReadBK5()
            Catch ex As Exception
                ' This is the same Char(70) change for Def1Address.
                m_strSQL = "ALTER TABLE Judgment" & strDBType(sngI) & " ALTER COLUMN Def1Address Char(70);"
                WriteBK()
                m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN AddressLen201207314" & strDBType(sngI) & " Char(1);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'DBChanges
                m_strSQL = "SELECT AddressLen201207315" & strDBType(sngI) & " FROM DBChanges1;"
                ReadBK5()
            Catch ex As Exception
                ' This is the same Char(70) change for Def2Address.
                m_strSQL = "ALTER TABLE Judgment" & strDBType(sngI) & " ALTER COLUMN Def2Address Char(70);"
                WriteBK()
                m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN AddressLen201207315" & strDBType(sngI) & " Char(1);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'DBChanges
                m_strSQL = "SELECT AddressLen201207316" & strDBType(sngI) & " FROM DBChanges1;"
                ReadBK5()
            Catch ex As Exception
                ' This is the same Char(70) change for Def3Address, the last address column.
                m_strSQL = "ALTER TABLE Judgment" & strDBType(sngI) & " ALTER COLUMN Def3Address Char(70);"
                WriteBK()
                m_strSQL = "ALTER TABLE DBChanges1 ADD COLUMN AddressLen201207316" & strDBType(sngI) & " Char(1);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        Try   'DBChanges
            ' This data conversion is guarded by a marker in DBChanges, because the column being
            ' set already exists.
            m_strSQL = "SELECT UpdateStatus20120801 FROM DBChanges;"
            ReadBK5()
        Catch ex As Exception
            ' Every Judgment row whose Judgment flag is true gets status 'J'.
            m_strSQL = "UPDATE Judgment SET OriginalAccountStatus = 'J' WHERE Judgment = true;"
            WriteBK()
            ' This runs after the 'J' update, so a row with both Judgment and Collection true ends
            ' up 'C'. A row with neither flag true keeps its previous OriginalAccountStatus.
            m_strSQL = "UPDATE Judgment SET OriginalAccountStatus = 'C' WHERE Collection = true;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN UpdateStatus20120801 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Try   'DBChanges
            ' JudgmentH has its own marker, written out by name rather than built from strDBType,
            ' so the two tables are converted and recorded independently.
            m_strSQL = "SELECT UpdateStatusH20120801 FROM DBChanges;"
            ReadBK5()
        Catch ex As Exception
            m_strSQL = "UPDATE JudgmentH SET OriginalAccountStatus = 'J' WHERE Judgment = true;"
            WriteBK()
            ' The same order applies as for Judgment: 'C' is written second and wins when both
            ' flags are true.
            m_strSQL = "UPDATE JudgmentH SET OriginalAccountStatus = 'C' WHERE Collection = true;"
            WriteBK()
            m_strSQL = "ALTER TABLE DBChanges ADD COLUMN UpdateStatusH20120801 Char(1);"
            WriteBK()
        End Try
        m_shoStatusBar = m_shoStatusBar + 1
        If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
        ProgressBar1.Value = m_shoStatusBar
        ProgressBar1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        For sngI = 1 To 2
            Try   'Debtors
                m_strSQL = "SELECT ESearchDate3 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' ESearchDate3, and ESearchDate4 in the next loop, are date/time columns added to
                ' Debtors and DebtorsH with no value for existing rows.
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN ESearchDate3 datetime;"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'Debtors
                m_strSQL = "SELECT ESearchDate4 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN ESearchDate4 datetime;"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'Debtors
                m_strSQL = "SELECT DoEmployment3 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' The flag is added and set to True on every existing debtor, in each of the two
                ' tables.
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN DoEmployment3 yesno;"
                WriteBK()
                m_strSQL = "UPDATE Debtors" & strDBType(sngI) & " SET DoEmployment3 = True;"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'Debtors
                m_strSQL = "SELECT DoEmployment4 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN DoEmployment4 yesno;"
                WriteBK()
                ' This is the same add-then-set-True step for DoEmployment4.
                m_strSQL = "UPDATE Debtors" & strDBType(sngI) & " SET DoEmployment4 = True;"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try  'Debtors
                m_strSQL = "SELECT EResultsDate3 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' Unlike ESearchDate3 and ESearchDate4, EResultsDate3 is 10-character text, so the
                ' values stored here are strings, not date/time values.
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN EResultsDate3 char(10);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try  'Debtors
                m_strSQL = "SELECT EResultsDate4 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' This is the same 10-character text column for EResultsDate4.
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN EResultsDate4 char(10);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'Debtors
                m_strSQL = "SELECT DoSubPrime2 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' DoSubPrime2 starts as True on every existing debtor, like the DoEmployment
                ' flags.
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN DoSubPrime2 yesno;"
                WriteBK()
                m_strSQL = "UPDATE Debtors" & strDBType(sngI) & " SET DoSubPrime2 = True;"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try   'Debtors
                m_strSQL = "SELECT SubSearchDate2 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' SubSearchDate2 is 10-character text, not a date/time column.
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN SubSearchDate2 char(10);"
                WriteBK()
            End Try
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
        For sngI = 1 To 2
            Try  'Debtors
                m_strSQL = "SELECT SubPrimeDate2 FROM Debtors" & strDBType(sngI) & ";"
                ReadBK5()
            Catch ex As Exception
                ' SubPrimeDate2 is also 10-character text. This is the last step in the method.
                m_strSQL = "ALTER TABLE Debtors" & strDBType(sngI) & " ADD COLUMN SubPrimeDate2 char(10);"
                WriteBK()
            End Try
            ' The counter is not reset when the method ends, so it keeps its value in the shared
            ' field.
            m_shoStatusBar = m_shoStatusBar + 1
            If m_shoStatusBar > m_shoBarMax Then m_shoStatusBar = 0
            ProgressBar1.Value = m_shoStatusBar
            ProgressBar1.Refresh()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()
        Next
    End Sub

End Class
