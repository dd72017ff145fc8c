Imports System.IO
Imports System.Data.SqlClient
Imports BisplSobmSCard
Imports FlexCell
Imports TelvaRen.ZalvolorOnlineWebService

Module modCon

    Public Const CurrentVersion As String = "4.6"
    ''' <summary>
    ''' Opened by Con against the inventory catalog. Get_SMSInfo queries it directly instead of
    ''' going through the web service.
    ''' </summary>
    Public cnn As New SqlClient.SqlConnection
    Public CnnWeb As New SqlClient.SqlConnection
    ''' <summary>
    ''' Set by path() to the startup folder with "bin" replaced by "Image", always ending in a
    ''' directory separator.
    ''' </summary>
    Public AppPath As String
    ''' <summary>
    ''' Cache filled by LoadMasters and LoadStock with tables such as M_GroupMaster,
    ''' M_ProductMaster, M_CatMaster, M_TaxMaster, M_LedgerMaster and Im_CurrentStock. A table is
    ''' added only when its response, and for most tables its row count, is non-empty, so readers
    ''' must allow for a missing table.
    ''' </summary>
    Public GroupDs As New DataSet
    Public MemberDs As New DataSet
    ''' <summary>
    ''' Its Url is replaced at run time by FetchIP. LoadMasters raises its Timeout to 300000 ms
    ''' (five minutes) for the large pulls.
    ''' </summary>
    Public MyWs As New Dordetix
    ''' <summary>
    ''' Array of eight controls, indexes 0 to 7.
    ''' </summary>
    Public ctr(7) As Windows.Forms.Control
    Public SCard As BisplSobmSCard.SCard = New SCardClass
    Public MinBillAmt As Double
    Public ServerDate As Date
    ''' <summary>
    ''' LGroup is a String array and MemName a String.
    ''' </summary>
    Public LGroup(), MemName As String
    Public Bv As Double
    Public Code As Integer
    Public SubProductCode As String
    ''' <summary>
    ''' SoldStateCode is an Integer and the other three are Strings. SoldStateCode filters the tax
    ''' rows in LoadMasters, and PCode selects the stock valued by CheckBalance_Old.
    ''' </summary>
    Public SoldStateCode As Integer, SoldStateName, SoldPartyName, PCode As String
    Public FormNo As Integer
    Public LId As Integer, LPId As Integer, LogInName As String
    ''' <summary>
    ''' Every name here is a String. CompName, CompAdd, CompTINNo and CompCIN are filled by
    ''' Get_Company, with CompTINNo taken from the CompCstNo column.
    ''' </summary>
    Public DName, IdNo As String, CompName As String, CompCIN As String, CompAdd As String, PartyName As String, PartyAdd As String, PartyCity As String, CompTINNo As String
    Public PartyTinNo As String
    Public RegDate, CVersion, CNo, FType As String, FCode As String, CCode As String, AmtInWords As String
    ''' <summary>
    ''' Untyped, so it is an Object; SpellNumber resets it to 0.
    ''' </summary>
    Private MyLoop
    Public IBCID As String = "IBC/Franchise ID:", IBCName As String = "IBC/Franchise Name:"
    ''' <summary>
    ''' PReQuest is the RequestTo filter for ledger parties when LId is 2 or more. AvalBal and
    ''' MaxAmount are written by CheckBalance_Old, and TotalSale by CheckBalance.
    ''' </summary>
    Public PReQuest As String, AvalBal As Double, Company As String, MaxAmount As Double, DepoCode As String, TotalSale As Double
    ''' <summary>
    ''' Written by both CheckBalance (limit plus credits) and Get_PartyCreditLimit (limit alone), so
    ''' its meaning depends on which ran last.
    ''' </summary>
    Public CreditLimit As Double
    ''' <summary>
    ''' All four are Strings. Get_SMSInfo first resets ClientID and UserId to 0, which is stored as
    ''' "0".
    ''' </summary>
    Public ClientID, UserId, Password, IsSendSMS As String
    ''' <summary>
    ''' SMSURL is a request template whose &lt;rqmbl&gt; and &lt;rqsms&gt; markers Send_SMS replaces
    ''' with the mobile number and the message.
    ''' </summary>
    Public SMSURL, SMSPartyName, SMSMobileNo, SMSGroupName As String

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' literal in SQL or in a
    ''' DataTable.Select filter. Numeric values such as LId and SoldStateCode are concatenated
    ''' without it.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Replace changes every "bin" in the path, case-sensitively. For example, ...\bin\Debug
    ''' becomes ...\Image\Debug\, the folder that the logo helpers read from.
    ''' </summary>
    Public Sub path()
        AppPath = Application.StartupPath
        AppPath = Replace(AppPath, "bin", "Image")
        AppPath = AppPath + IO.Path.DirectorySeparatorChar
    End Sub

    ''' <summary>
    ''' Row and Col serve only as loop variables, so the values passed in are ignored. Text is
    ''' cleared from row 1 and column 1 onward, then the grid is cut back to two rows (0 and 1). The
    ''' function returns no value.
    ''' </summary>
    Public Function GridClear(ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        For Row = 1 To GrdName.Rows - 1
            For Col = 1 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Text = ""
            Next
        Next
        GrdName.Rows = 2

    End Function
    ''' <summary>
    ''' Clears text from row Strt to the last row but keeps the row count. Row and Col act only as
    ''' loop variables.
    ''' </summary>
    Public Function GridClearRow(ByVal Strt As Integer, ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        For Row = Strt To GrdName.Rows - 1
            For Col = 1 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Text = ""
            Next
        Next
    End Function
    ''' <summary>
    ''' Walks from the bottom up, so deleting a row never shifts the index of a row still to be
    ''' visited. With Rows=5 and Strt=2, rows 4, 3 and 2 are deleted, leaving rows 0 and 1.
    ''' </summary>
    Public Function GridDeleteRow(ByVal Strt As Integer, ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        For Row = GrdName.Rows - 1 To Strt Step -1
            For Col = 1 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Text = ""
            Next
            GrdName.Row(Row).Delete()
        Next
    End Function
    ''' <summary>
    ''' Locks every cell from column 2 onward in all data rows, then unlocks column Escp right after
    ''' locking it. Column 1 is never touched. If Escp is below 2 or past the last column, nothing
    ''' is left unlocked.
    ''' </summary>
    Public Function GridDisable(ByVal Row As Integer, ByVal Col As Integer, ByVal Escp As Integer, ByVal GrdName As FlexCell.Grid)
        For Row = 1 To GrdName.Rows - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = True
                If Col = Escp Then
                    GrdName.Cell(Row, Escp).Locked = False

                End If
            Next
        Next
    End Function
    Public Function GridDisableRow(ByVal Strt As Integer, ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        For Row = Strt To GrdName.Rows - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = True
            Next
        Next
    End Function
    ''' <summary>
    ''' The end row is exclusive: Strt=3 and EndRow=4 lock only row 3.
    ''' </summary>
    Public Function GridDisableSingleRow(ByVal Strt As Integer, ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid, ByVal EndRow As Integer)
        For Row = Strt To EndRow - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = True
            Next
        Next
    End Function
    ''' <summary>
    ''' Unlike GridDisableSingleRow, EndRow is inclusive here: Strt=3 and EndRow=4 clear rows 3 and
    ''' 4.
    ''' </summary>
    Public Function GridClearSingleRow(ByVal Strt As Integer, ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid, ByVal EndRow As Integer)
        For Row = Strt To EndRow
            For Col = 1 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Text = ""
            Next
        Next
    End Function
    ''' <summary>
    ''' Unlocks columns 2 onward in every data row and leaves column 1 as it was.
    ''' </summary>
    Public Function GridEnable(ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        For Row = 1 To GrdName.Rows - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = False
            Next
        Next
    End Function
    Public Function GridEnableRow(ByVal Strt As Integer, ByVal Row As Integer, ByVal Col As Integer, ByVal GrdName As FlexCell.Grid)
        For Row = Strt To GrdName.Rows - 1
            For Col = 2 To GrdName.Cols - 1
                GrdName.Cell(Row, Col).Locked = False
            Next
        Next
    End Function
    ''' <summary>
    ''' Returns the next key through the global Code: Max(Fld)+1, or 1 when the table has no rows or
    ''' only nulls. For example, a max of 41 gives 42. TblName and Fld are pasted into the SQL as
    ''' raw identifiers.
    ''' </summary>
    Public Function MaxCode(ByVal TblName As String, ByVal Fld As String)
        Dim dt As New DataTable
        Dim da As SqlDataAdapter
        Dim Ds As New DataSet
        Dim sqlstr As String
        sqlstr = "Select Case When Max(" & Fld & ") is Null Then 1 else Max(" & Fld & ")+1 end as " & Fld & " from " & TblName & ""

        MyWs.RetrData(Ds, TblName, sqlstr, DsnName, UserName, Passw)
        Try
        Catch myex As System.Exception
            MsgBox(myex.Message)
        End Try
        ' The text result is converted implicitly to Integer, so a non-numeric or overflowing
        ' value throws here.
        Code = Ds.Tables(TblName).Rows(0).Item(Fld).ToString
    End Function

    ''' <summary>
    ''' On failure only a message is shown, and cnn stays closed. Later direct queries such as
    ''' Get_SMSInfo then fail in their own handlers.
    ''' </summary>
    Public Sub Con()
        Dim InvServer As String
        InvServer = My.Settings.InvServer
        cnn = New SqlConnection("user id=YOUR_DB_USER;data source=" + InvServer + ";persist security info=True;initial catalog=VelraTecNewInventory;password=YOUR_DB_PASSWORD")
        Try
            cnn.Open()
        Catch myex As System.Exception
            MsgBox(myex.Message, MsgBoxStyle.Information, "..Find Server Info")
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as Con, for the web catalog and My.Settings.WebServer. CnnWeb is not read
    ''' elsewhere in this module.
    ''' </summary>
    Public Sub WebCon()
        CnnWeb = New SqlConnection("user id=YOUR_DB_USER;data source=" + My.Settings.WebServer + ";persist security info=True;initial catalog=VelraTec;password=YOUR_DB_PASSWORD")
        Try
            CnnWeb.Open()
        Catch myEx As System.Exception
            MsgBox(myEx.Message, MsgBoxStyle.Information, "WR...Find Server Info")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with a blank first item and keeps GroupCd parallel to it, so GroupCd(k) is
    ''' the GroupId of combo item k and GroupCd(0) belongs to the blank. LoadMasters must already
    ''' have added M_GroupMaster to GroupDs. With SelectedGroupId set, only that group is listed.
    ''' </summary>
    Public Function LoadGroup(ByVal cmb As Windows.Forms.ComboBox, ByRef GroupCd() As String, Optional ByVal SelectedGroupId As String = "")
        Dim i As Integer
        Dim da As SqlDataAdapter, dt As New DataTable

        ' ReDim to one slot, then grow to two (indexes 0 and 1) to match the blank item already
        ' added.
        ReDim GroupCd(0)
        With cmb
            .Items.Clear()
            .Items.Add("")
            ReDim Preserve GroupCd(UBound(GroupCd) + 1)
            If GroupDs.Tables("M_GroupMaster").Rows.Count > 0 Then
                For i = 0 To GroupDs.Tables("M_GroupMaster").Rows.Count - 1
                    If (SelectedGroupId <> "") Then
                        ' Runs inside the row loop. The first matching row is added as item 1,
                        ' then GoTo leaves both loops. If nothing matches, each iteration repeats
                        ' the same Select and adds nothing.
                        Dim foundRows() As DataRow = GroupDs.Tables("M_GroupMaster").Select("GroupId= '" & SqlText(SelectedGroupId) & "'")
                        Dim dr As DataRow
                        For Each dr In foundRows
                            .Items.Add(dr.Item("GroupName"))
                            ReDim Preserve GroupCd(i + 1)
                            GroupCd(i + 1) = dr.Item("GroupId")
                            GoTo loopExit
                        Next
                    Else
                        .Items.Add(GroupDs.Tables("M_GroupMaster").Rows(i).Item("GroupName"))
                        ReDim Preserve GroupCd(i + 1)
                        ' Row i lands at combo index i+1: row 2 becomes item 3 and GroupCd(3).
                        GroupCd(i + 1) = GroupDs.Tables("M_GroupMaster").Rows(i).Item("GroupId")
                    End If
                Next
            End If
        End With
loopExit:
    End Function
    ''' <summary>
    ''' Loads master tables through the web service one after another. Each response is parsed by
    ''' CreateTable into a named DataTable in GroupDs, and a progress bar and label on ObjMain are
    ''' updated between steps. Any exception shows its message and ends the application.
    ''' </summary>
    Public Function LoadMasters()
        Dim sqlstr As String
        Dim dt As New DataTable
        Dim sResponse As String
        Application.DoEvents()
        ' The progress value advances by a fixed step and wraps back to 1 once it reaches Maximum.
        If ObjMain.pgBar.Value >= ObjMain.pgBar.Maximum Then
            ObjMain.pgBar.Value = 1
        Else
            ObjMain.pgBar.Value = ObjMain.pgBar.Value + 10
        End If
        'Load Group M_GroupMaster

        If LId = 1 Then
            sqlstr = "Select GroupId,GroupName from M_GroupMaster where GroupId Not in(0,1,5,7,9,20) Order By GroupId"
        ElseIf LId = 1 Then
            sqlstr = "Select GroupId,GroupName from M_GroupMaster where GroupId Not in(0,2,3,4,5,6,7,8,20) Order By GroupId"
        ElseIf LId = 2 Then
            sqlstr = "Select * from M_GroupMaster Where GroupId Not in(0,1,2,3,4,5,7,8,9,20) Order By GroupId"
        ElseIf LId = 3 Or LId = 7 Then
            sqlstr = "Select * from M_GroupMaster Where GroupId Not in(0,1,2,3,4,5,7,8,9,20) Order By GroupId"
        ElseIf LId = 4 Then
            sqlstr = "Select * from M_GroupMaster Where GroupId Not in(0,1,4,2,5,7,9,20) Order By GroupId"
        ElseIf LId = 8 Then
            sqlstr = "Select * from M_GroupMaster Where GroupId Not in(0,1,2,3,4,5,7,8,9,20) Order By GroupId"
        ElseIf LId = 9 Then
            sqlstr = "Select * from M_GroupMaster Where GroupId Not in(0,1,2,3,4,5,6,8,20) Order By GroupId"
        End If
        Try
            sResponse = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
            If sResponse <> "" Then
                dt = New DataTable("M_GroupMaster")
                CreateTable(sResponse, dt)
                GroupDs.Tables.Add(dt)
            End If
            ' SoldBy picks a group prefix. M_SoldGroupMaster keeps the GroupId/PGroupId pairs for
            ' that prefix and is added only when rows come back.
            If SoldBy = "WR" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='W'"
            ElseIf SoldBy = "D" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='D'"
            ElseIf SoldBy = "P" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='P'"
            ElseIf SoldBy = "A" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='A'"
            ElseIf SoldBy = "MP" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='MP'"
            ElseIf SoldBy = "SP" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='SP'"
            ElseIf SoldBy = "R" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='R'"
            ElseIf SoldBy = "C" Then
                sqlstr = "Select GroupId,PGroupId from M_GroupMaster where Prefix='C'"
            End If
            sResponse = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
            If sResponse <> "" Then
                dt = New DataTable("M_SoldGroupMaster")
                CreateTable(sResponse, dt)
                If dt.Rows.Count > 0 Then
                    GroupDs.Tables.Add(dt)
                End If
            End If
            Application.DoEvents()
            ObjMain.lblCount.Text = "Loading Products"
            If ObjMain.pgBar.Value >= ObjMain.pgBar.Maximum Then
                ObjMain.pgBar.Value = 1
            Else
                ObjMain.pgBar.Value = ObjMain.pgBar.Value + 10
            End If
            If LId = 1 Or LId = 9 Then
                sqlstr = "Select a.CatId,a.ProdId,a.ProductName,a.Mrp,a.IsDiscount,a.DP,a.Bv,a.PV,a.IsCardIssue,a.ActiveStatus,a.Company from M_ProductMaster as a where a.ActiveStatus='Y' "

            Else
                sqlstr = "Select a.CatId,a.ProdId,a.ProductName,a.Mrp,a.IsDiscount,a.DP,a.Bv,a.PV,a.IsCardIssue,a.ActiveStatus,a.Company from M_ProductMaster as a where a.ActiveStatus='Y'"
            End If
            ' Five-minute timeout for the product pull, which can be large.
            MyWs.Timeout = 300000
            sResponse = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
            If sResponse <> "" Then
                dt = New DataTable("M_ProductMaster")
                CreateTable(sResponse, dt)
                GroupDs.Tables.Add(dt)
                ' Discounts load only when products arrived. An empty response still parses:
                ' splitting "" gives one piece, the parse loop never runs, and the empty table is
                ' not added.
                sqlstr = "Select GroupId,Commission from M_PartyDiscount"
                sResponse = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
                dt = New DataTable("M_PartyDiscount")
                CreateTable(sResponse, dt)
                If dt.Rows.Count > 0 Then
                    GroupDs.Tables.Add(dt)
                End If
            End If
            Application.DoEvents()
            ObjMain.lblCount.Text = "Loading Category"
            If ObjMain.pgBar.Value >= ObjMain.pgBar.Maximum Then
                ObjMain.pgBar.Value = 1
            Else
                ObjMain.pgBar.Value = ObjMain.pgBar.Value + 10
            End If
            sqlstr = "Select * from M_CatMaster where ActiveStatus='Y' Order By CatId "
            MyWs.Timeout = 300000
            sResponse = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
            If sResponse <> "" Then
                dt = New DataTable("M_CatMaster")
                CreateTable(sResponse, dt)
                If dt.Rows.Count > 0 Then
                    GroupDs.Tables.Add(dt)
                Else
                End If
            End If
            Application.DoEvents()
            ObjMain.lblCount.Text = "Loading Tax Detail"
            If ObjMain.pgBar.Value >= ObjMain.pgBar.Maximum Then
                ObjMain.pgBar.Value = 1
            Else
                ' A larger step of 60 here, just before LoadStock adds Im_CurrentStock.
                ObjMain.pgBar.Value = ObjMain.pgBar.Value + 60
            End If
            LoadStock()
            Application.DoEvents()
            ObjMain.lblCount.Text = "Loading Stock"
            If ObjMain.pgBar.Value >= ObjMain.pgBar.Maximum Then
                ObjMain.pgBar.Value = 1
            Else
                ObjMain.pgBar.Value = ObjMain.pgBar.Value + 10
            End If
            ' Tax rates are joined to products so each row also carries the product's CatId, and
            ' are limited to the selling state in SoldStateCode.
            sqlstr = "Select a.ProdCode,a.ProdName,a.VatTax,a.CStTax,a.WithCForm,a.StateCode,b.CatId from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & SoldStateCode & "' "
            MyWs.Timeout = 300000
            sResponse = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
            If sResponse <> "" Then
                dt = New DataTable("M_TaxMaster")
                CreateTable(sResponse, dt)
                If dt.Rows.Count > 0 Then
                    GroupDs.Tables.Add(dt)
                Else
                End If
            End If

            ' The current session is the highest SessId that still has no EndDate. The result goes
            ' into the global SessId.
            sqlstr = "Select Max(SessId) as SessId from M_SessnMaster where EndDate Is Null"
            MyWs.Timeout = 300000
            SessId = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
            ' Ledger parties are those whose RequestTo matches SoldCode for LId 1, or PReQuest for
            ' LId 2 and above.
            If LId = 1 Then
                sqlstr = "Select a.PartyCode,a.PartyName,d.StateCode"
                sqlstr = sqlstr + " from M_LedgerMaster as a,M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d"
                sqlstr = sqlstr + " where(b.DistrictCode = c.DistrictCode And c.StateCode = d.StateCode)"
                sqlstr = sqlstr + " And a.CityCode=b.CityCode and a.RequestTo='" & SqlText(SoldCode) & "' and a.ActiveStatus='Y'"
            ElseIf LId >= 2 Then
                sqlstr = "Select a.PartyCode,a.PartyName,d.StateCode"
                sqlstr = sqlstr + " from M_LedgerMaster as a,M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d"
                sqlstr = sqlstr + " where(b.DistrictCode = c.DistrictCode And c.StateCode = d.StateCode)"
                sqlstr = sqlstr + " And a.CityCode=b.CityCode and a.RequestTo='" & SqlText(PReQuest) & "' and a.ActiveStatus='Y'"
            End If
            MyWs.Timeout = 300000
            sResponse = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
            If sResponse <> "" Then
                dt = New DataTable("M_LedgerMaster")
                CreateTable(sResponse, dt)
                If dt.Rows.Count > 0 Then
                    GroupDs.Tables.Add(dt)
                Else
                End If
            End If
        Catch myex As System.Exception
            MsgBox(myex.Message)
            Application.Exit()
        End Try
        ObjMain.pgBar.Visible = False
        ObjMain.lblCount.Visible = False
    End Function
    ''' <summary>
    ''' Parses text with records separated by "|" and fields by ";". Record 0 holds column names,
    ''' record 1 holds type names for GType, and later records hold data. Loops stop one short of
    ''' the split bounds, so each record and field must end with its delimiter. For example,
    ''' "Id;Name;|INTEGER;VARCHAR;|5;Pen;|" yields Int32 Id and String Name columns and one row (5,
    ''' Pen).
    ''' </summary>
    Public Function CreateTable(ByVal a As String, ByRef Mydt As DataTable)
        Dim str, s1(), s2(), s3() As String
        Dim i, j As Integer
        Dim dr As DataRow
        Dim RowOk As Boolean
        str = a
        Dim delimStr As String = "|"
        Dim delimiter As Char() = delimStr.ToCharArray()

        Dim s4() As String = str.Split(delimiter)
        For i = 0 To UBound(s4) - 1
            ReDim s2(i)
            s2 = s4(i).Split(";")
            If i = 0 Then
                ReDim s1(i)
                s1 = s4(i).Split(";")
            End If
            If i = 1 Then
                s3 = s4(i).Split(";")
                For j = 0 To UBound(s1) - 1
                    ' Type.GetType resolves the System.* names returned by GType. Column j takes
                    ' its name from s1(j) and its type from s3(j).
                    Mydt.Columns.Add(s1(j).ToString, Type.GetType(GType(s3(j).ToString)))
                Next
            Else

                If i > 1 Then
                    dr = Mydt.NewRow
                    RowOk = True
                    ' Values are assigned as strings, and the DataRow converts each one to the
                    ' column type. A value that fails conversion shows a message and marks the
                    ' row.
                    For j = 0 To UBound(s2) - 1
                        Try
                            dr.Item(Mydt.Columns(j).ColumnName) = s2(j)
                        Catch myex As System.Exception
                            RowOk = False
                            MsgBox(myex.Message)
                        End Try
                    Next
                    ' Only rows whose every field converted are kept; a failed row is dropped.
                    If RowOk Then Mydt.Rows.Add(dr)
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Case-insensitive through UCase. NUMERIC maps to Double, INTEGER to Int32, and everything
    ''' else, including VARCHAR and CHAR, to String.
    ''' </summary>
    Public Function GType(ByVal str As String) As String
        Select Case UCase(str)
            Case "VARCHAR"
                Return "System.String"
            Case "INTEGER"
                Return "System.Int32"
            Case "NUMERIC"
                Return "System.Double"
            Case "CHAR"
                Return "System.String"
            Case Else
                Return "System.String"
        End Select
    End Function

    ''' <summary>
    ''' Spells an amount with international grouping, taking three digits at a time from the right
    ''' with Thousand, Million, Billion and Trillion. For 1234.5, the groups "234" and "1" give "
    ''' Rupees One Thousand Two Hundred Thirty Four", and the fraction "50" gives " And Fifty
    ''' Paise" (ConvertTens leaves a trailing space). The result ends in " Only".
    ''' </summary>
    Public Function AmountInWords(ByVal MyNumber) As String
        Dim Temp
        Dim Rupees, Paise, DecimalPlace
        Dim NoOfDecimal
        Dim i


        Dim Place(9) As String
        Place(2) = " Thousand "
        Place(3) = " Million "
        Place(4) = " Billion "
        Place(5) = " Trillion "

        ' Str always uses "." as the decimal point and adds a leading space for positive numbers,
        ' which Trim removes.
        MyNumber = Trim(Str(CDbl(MyNumber)))
        DecimalPlace = InStr(MyNumber, ".")
        If DecimalPlace > 0 Then
            ' Pads the fraction to two digits, so ".5" becomes "50" and ".05" becomes "05" (giving
            ' "Five").
            Paise = Left(Mid(MyNumber, DecimalPlace + 1) & "00", 2)


            Paise = ConvertTens(Paise)
            MyNumber = Trim(Left(MyNumber, DecimalPlace - 1))
        End If
        i = 1
        Do While MyNumber <> ""
            Temp = ConvertHundreds(Right(MyNumber, 3))
            ' ConvertHundreds returns nothing for a 000 group, so zero groups add no words.
            ' Place(1) is unset, so the lowest group gets no suffix.
            If Temp <> "" Then Rupees = Temp & Place(i) & Rupees
            If Len(MyNumber) > 3 Then
                MyNumber = Left(MyNumber, Len(MyNumber) - 3)
            Else
                MyNumber = ""
            End If
            i = i + 1
        Loop
        ' Rupees stays Nothing for a zero amount, and VB treats Nothing as equal to "", which
        ' gives "No Rupees". A whole number leaves Paise as Nothing, giving " And No Paise".
        Select Case Rupees
            Case ""
                Rupees = "No Rupees"
            Case "One"
                Rupees = "One Rupee"
            Case Else
                Rupees = " Rupees " & Rupees
        End Select

        Select Case Paise
            Case ""
                Paise = " And No Paise"
            Case "One"
                Paise = " And One Paise"
            Case Else
                Paise = " And " & Paise & " Paise"
        End Select
        AmountInWords = Rupees & Paise & " Only"
    End Function
    ''' <summary>
    ''' Expects a two-character string. A leading 1 gives a teen word; otherwise a tens word with a
    ''' trailing space plus the units word. "40" gives "Forty " and "07" gives "Seven".
    ''' </summary>
    Public Function ConvertTens(ByVal MyTens)
        Dim Result As String

        If Val(Left(MyTens, 1)) = 1 Then
            Select Case Val(MyTens)
                Case 10 : Result = "Ten"
                Case 11 : Result = "Eleven"
                Case 12 : Result = "Twelve"
                Case 13 : Result = "Thirteen"
                Case 14 : Result = "Fourteen"
                Case 15 : Result = "Fifteen"
                Case 16 : Result = "Sixteen"
                Case 17 : Result = "Seventeen"
                Case 18 : Result = "Eighteen"
                Case 19 : Result = "Nineteen"
                Case Else
            End Select
        Else
            Select Case Val(Left(MyTens, 1))
                Case 2 : Result = "Twenty "
                Case 3 : Result = "Thirty "
                Case 4 : Result = "Forty "
                Case 5 : Result = "Fifty "
                Case 6 : Result = "Sixty "
                Case 7 : Result = "Seventy "
                Case 8 : Result = "Eighty "
                Case 9 : Result = "Ninety "
                Case Else
            End Select
            Result = Result & ConvertDigit(Right(MyTens, 1))
        End If

        ConvertTens = Result
    End Function

    ''' <summary>
    ''' Returns nothing when the value is zero, which callers use to skip empty groups. Pads to
    ''' three digits first: "105" gives "One Hundred Five", and "015" gives "Fifteen" through
    ''' ConvertTens.
    ''' </summary>
    Public Function ConvertHundreds(ByVal MyNumber)
        Dim Result As String

        If Val(MyNumber) = 0 Then Exit Function

        MyNumber = Right("000" & MyNumber, 3)
        If Left(MyNumber, 1) <> "0" Then
            Result = ConvertDigit(Left(MyNumber, 1)) & " Hundred "
        End If

        If Mid(MyNumber, 2, 1) <> "0" Then
            Result = Result & ConvertTens(Mid(MyNumber, 2))
        Else
            Result = Result & ConvertDigit(Mid(MyNumber, 3))
        End If

        ConvertHundreds = Trim(Result)
    End Function

    ''' <summary>
    ''' Zero or any non-digit yields "", so a tens word stands alone, as in "Forty ".
    ''' </summary>
    Public Function ConvertDigit(ByVal MyDigit)
        Select Case Val(MyDigit)
            Case 1 : ConvertDigit = "One"
            Case 2 : ConvertDigit = "Two"
            Case 3 : ConvertDigit = "Three"
            Case 4 : ConvertDigit = "Four"
            Case 5 : ConvertDigit = "Five"
            Case 6 : ConvertDigit = "Six"
            Case 7 : ConvertDigit = "Seven"
            Case 8 : ConvertDigit = "Eight"
            Case 9 : ConvertDigit = "Nine"
            Case Else : ConvertDigit = ""
        End Select
    End Function

    ''' <summary>
    ''' Spells an amount with Indian grouping: the last three digits, then two-digit groups for
    ''' Thousand, Lacs and Crores. 1234567 splits into 567, 34 and 12, giving " Rupees Twelve Lacs
    ''' Thirty Four Thousand Five Hundred Sixty Seven Only". A whole number adds no paisa text.
    ''' </summary>
    Public Function SpellNumber(ByVal MyNumber)

        Dim Rupees, Temp
        Dim DecimalPlace, Count
        Dim i
        Dim Place(9) As String
        Dim Paise
        Dim a As String
        Dim Afford As Integer
        Place(2) = " Thousand "
        Place(3) = " Lacs "
        Place(4) = " Crores "
        Place(5) = " Trillion "
        MyNumber = Trim(Str(MyNumber))
        ' The string is compared numerically. The 999999999.99 cap means the crore group reached
        ' at Count 4 has at most two digits, which is why Count 4 simply empties MyNumber.
        If MyNumber > 999999999.99 Then

            SpellNumber = "Digit excced Maximum limit"
            Exit Function
        End If

        DecimalPlace = InStr(MyNumber, ".")

        If DecimalPlace > 0 Then

            Paise = ConvertTens(Left(Mid(MyNumber, DecimalPlace + 1) & "00", 2))
            MyNumber = Trim(Left(MyNumber, DecimalPlace - 1))

        End If

        Count = 1

        Do While MyNumber <> ""

            ' The first group takes up to three digits and each later group takes two. The checks
            ' below re-read the same digits, so a group such as "099" still converts as 99.
            If Count >= 2 Then

                Afford = Right(MyNumber, 2)
            ElseIf Len(MyNumber) = 2 Then
                Afford = Right(MyNumber, 2)
            ElseIf Len(MyNumber) = 1 Then
                Afford = Right(MyNumber, 1)
            Else
                Afford = Right(MyNumber, 3)
            End If

            If Afford > 99 Then

                Afford = Right(MyNumber, 3)

            ElseIf Afford < 99 And Afford > 9 Then

                Afford = Right(MyNumber, 2)

            ElseIf Afford < 10 Then

                Afford = Right(MyNumber, 2)
            End If

            Temp = ConvertHundreds(Afford)
            If Temp <> "" Then Rupees = Temp & Place(Count) & Rupees
            ' Trims the digits just converted: three after the first group, two after the thousand
            ' and lakh groups. A single leftover digit ends the loop.
            If Count = 2 Then
                If Len(MyNumber) = 1 Then
                    MyNumber = ""
                Else
                    MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                End If
            ElseIf Count = 3 Then
                If Len(MyNumber) >= 3 Then
                    MyNumber = Left(MyNumber, Len(MyNumber) - 2)
                Else
                    MyNumber = ""
                End If
            ElseIf Count = 4 Then
                MyNumber = ""
            ElseIf Len(MyNumber) <= 2 Then
                MyNumber = ""
            Else
                MyNumber = Left(MyNumber, Len(MyNumber) - 3)
            End If
            Count = Count + 1

        Loop

        Select Case Rupees
            Case ""
                Rupees = "No Rupees"
            Case "One"
                Rupees = "One Rupee"
            Case Else
                Rupees = " Rupees " & Rupees
        End Select

        Select Case Paise

            Case ""

                Paise = ""

            Case "One"

                Paise = " and One Paisa"

            Case Else

                Paise = " and " & Paise & " Paisas"

        End Select
        SpellNumber = Rupees & Paise & " Only"
        MyLoop = 0

    End Function
    ''' <summary>
    ''' Uses the late-bound FileSystemObject COM object. With no letter it reads the drive holding
    ''' the startup path. The serial's absolute value is returned, and -1 is returned when the drive
    ''' is not ready.
    ''' </summary>
    Public Function GetDriveSerialNumber(Optional ByVal DriveLetter As String = "") As Long

        Dim fso As Object 'FileSystemObject
        Dim Drv As Object
        fso = CreateObject("Scripting.FileSystemObject")

        If DriveLetter = "" Then

            Drv = fso.GetDrive(fso.GetDriveName(Application.StartupPath))

        Else

            Drv = fso.GetDrive(DriveLetter)

        End If

        If Drv.IsReady Then
            GetDriveSerialNumber = Math.Abs(Drv.SerialNumber)
        Else
            GetDriveSerialNumber = -1 'Invalid Drive
        End If

        Drv = Nothing
        fso = Nothing

    End Function
    ''' <summary>
    ''' Sums Qty per product and batch for the outlet in SoldCode and keeps only positive totals.
    ''' Im_CurrentStock is added to GroupDs only when rows exist; otherwise a "Stock Not Available"
    ''' message appears. An empty response adds nothing and shows no message.
    ''' </summary>
    Public Function LoadStock()
        Dim sqlstr, dbstring As String
        Dim i As Integer
        Dim dt As New DataTable, dr As DataRow
        Dim da As SqlDataAdapter
        sqlstr = "Select ProdId,BatchCode,FCode,Sum(Qty) as 'CurrentStock' from Im_CurrentStock where FCode='" & SqlText(SoldCode) & "' Group By ProdId,BatchCode,FCode Having Sum(Qty)>0"
        dbstring = MyWs.GetRow(sqlstr, DsnName, UserName, Passw)
        dt.Clear()
        If dbstring <> "" Then
            dt = New DataTable("Im_CurrentStock")
            CreateTable(dbstring, dt)
            If dt.Rows.Count > 0 Then
                GroupDs.Tables.Add(dt)
            Else
                MsgBox("Stock Not Available")
            End If
        End If
    End Function

    ''' <summary>
    ''' Copies the first M_CompanyMaster row into the global company fields. With no rows, those
    ''' fields keep their earlier values.
    ''' </summary>
    Public Function Get_Company()
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        da = New SqlDataAdapter
        Dim Response As String
        Dim MyDs As New DataSet
        Dim sqlstr As String
        sqlstr = "Select * from M_CompanyMaster"
        MyWs.RetrData(MyDs, "M_CompanyMaster", sqlstr, DsnName, UserName, Passw)
        If MyDs.Tables("M_CompanyMaster").Rows.Count > 0 Then
            CompName = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompName")
            CompAdd = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompAdd")
            CompTINNo = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompCstNo")
            CompCIN = MyDs.Tables("M_CompanyMaster").Rows(0).Item("CompCIN")
        End If
    End Function

    ''' <summary>
    ''' Makes a synchronous GET (third argument False) to a fixed URL whose reply is a host name.
    ''' That host, with CR/LF removed, becomes the web service Url. The result is True on success.
    ''' On any failure it shows a message and ends the process.
    ''' </summary>
    Public Function FetchIP()
        Dim _response As String
        Dim xmlrequest As New MSXML.XMLHTTPRequest

        xmlrequest.open("GET", "http://203.0.113.30/File/GetIpFile.Aspx?", False)
        Try
            xmlrequest.send()
            FetchIP = xmlrequest.responseText
            MyWs.Url = "http://" + Replace(Trim(xmlrequest.responseText), vbCrLf, "") + "/OnlineWebService/bisplservice.asmx"

            FetchIP = True

        Catch myex As System.Exception
            FetchIP = False
            MsgBox("Please Run Software Again", MsgBoxStyle.Information)
            ' Application.Exit only asks the forms to close, so the process is then killed to stop
            ' at once.
            Application.Exit()

            Dim iProcess As Process
            iProcess = Process.GetCurrentProcess
            iProcess.Kill()

        End Try
    End Function

    ''' <summary>
    ''' Values the stock held for PCode as the sum of Qty×DP, or 0 if there is none, and compares it
    ''' with a limit. The limit is the party's own MaxAmount for SoldCode if a row exists, otherwise
    ''' the MaxAmount for group LId. For example, stock of 5000 against a limit of 10000 ends the
    ''' program; 15000 enables billing.
    ''' </summary>
    Public Function CheckBalance_Old(ByVal PartyCode As String) As Boolean
        Dim ds As New DataSet, sqlstr As String, ValueStock As Double

        sqlstr = "Select Case When Sum(a.Qty*b.Dp) is Null Then 0 else Sum(a.Qty*b.Dp) end as StockValue from Im_CurrentStock as a,M_ProductMaster as b where a.ProdId=b.ProdId and a.FCode='" & SqlText(PCode) & "'"

        ValueStock = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
        AvalBal = ValueStock

        sqlstr = ""
        sqlstr = "Select * from M_PartyWiseBillCondition where PartyCode='" & SqlText(SoldCode) & "'"
        MyWs.RetrData(ds, "M_PartyWiseBillCondition", sqlstr, DsnName, UserName, Passw)
        If ds.Tables("M_PartyWiseBillCondition").Rows.Count = 0 Then
            sqlstr = "Select MaxAmount from M_BillCondition where GroupId='" & LId & "'"
            MaxAmount = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

        Else
            sqlstr = "Select MaxAmount from M_PartyWiseBillCondition where PartyCode='" & SqlText(SoldCode) & "'"
            MaxAmount = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
        End If
        If AvalBal <= MaxAmount Then
            MsgBox("Please deposit amount in Company Account", MsgBoxStyle.Critical, "Retail Store...Check Balance")
            CheckBalance_Old = False
            ObjMain.mnuBilling.Enabled = False
            Application.Exit()
            Dim iProcess As Process
            iProcess = Process.GetCurrentProcess
            iProcess.Kill()

        Else
            CheckBalance_Old = True
            ObjMain.mnuBilling.Enabled = True
        End If
    End Function

    ''' <summary>
    ''' Reads the whole file into one byte array. The Finally block closes the reader and the stream
    ''' even if the read throws. Opening a missing file throws before the Try is entered.
    ''' </summary>
    Public Function GetImageData(ByVal fileName As String) As Byte()
        Dim fs As FileStream = _
            New FileStream(fileName, FileMode.Open, FileAccess.Read)
        Dim br As BinaryReader = New BinaryReader(fs)
        Try
            GetImageData = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length))
        Finally
            br.Close()
            fs.Close()
        End Try
    End Function

    ''' <summary>
    ''' An empty path returns False without touching the file system. FileInfo.Exists is also False
    ''' for a directory.
    ''' </summary>
    Public Function Check_File(ByVal strFileNameWithPath As String) As Boolean

        Check_File = False

        If strFileNameWithPath = "" Then
            Exit Function
        End If

        Dim objFileInfo As New System.IO.FileInfo(strFileNameWithPath)

        If objFileInfo.Exists Then
            Check_File = True
        Else
            Check_File = False
        End If
        objFileInfo = Nothing
    End Function


    ''' <summary>
    ''' Refreshes AppPath, then writes Firmlogo.jpg into the FirmLogo column. With AllFill False,
    ''' only the first row that is not deleted gets the image; with True, every such row does.
    ''' Deleted rows are skipped because writing to one throws. If the file is missing, a message is
    ''' shown instead.
    ''' </summary>
    Public Sub Fill_Logo_in_DataRow(ByRef Ds As DataSet, ByVal tblName As String, Optional ByVal AllFill As Boolean = False)
        path()
        Dim FillAny As Boolean = False
        If Ds.Tables(tblName).Rows.Count > 0 Then
            If Check_File(AppPath & "Firmlogo.jpg") = True Then

                Dim dr As DataRow
                For Each dr In Ds.Tables(tblName).Rows
                    If dr.RowState <> DataRowState.Deleted Then
                        dr("FirmLogo") = GetImageData(AppPath & "Firmlogo.jpg")
                        FillAny = True
                    End If
                    If AllFill = False And FillAny = True Then
                        Exit Sub
                    End If
                Next
            Else
                MsgBox("Invalid File ... ")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same as Fill_Logo_in_DataRow, but uses Firm1logo.jpg and the Firm1Logo column.
    ''' </summary>
    Public Sub Fill_Second_Logo_in_DataRow(ByRef Ds As DataSet, ByVal tblName As String, Optional ByVal AllFill As Boolean = False)
        path()
        Dim FillAny As Boolean = False
        If Ds.Tables(tblName).Rows.Count > 0 Then
            If Check_File(AppPath & "Firm1logo.jpg") = True Then

                Dim dr As DataRow
                For Each dr In Ds.Tables(tblName).Rows
                    If dr.RowState <> DataRowState.Deleted Then
                        dr("Firm1Logo") = GetImageData(AppPath & "Firm1logo.jpg")
                        FillAny = True
                    End If
                    If AllFill = False And FillAny = True Then
                        Exit Sub
                    End If
                Next

            Else
                MsgBox("Invalid File ... ")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes FirmLogo.PNG into the named field without checking that the file exists first, so a
    ''' missing file throws from GetImageData.
    ''' </summary>
    Public Sub Fill_Logo_in_Single_DataRow(ByRef Dr As DataRow, ByVal fldName As String)
        path()

        If Dr.RowState <> DataRowState.Deleted Then
            Dr(fldName) = GetImageData(AppPath & "FirmLogo.PNG")
        End If


    End Sub

    ''' <summary>
    ''' Does not call path(), so it relies on AppPath already having been set.
    ''' </summary>
    Public Sub Fill_Logo(ByRef dr As DataRow)

        If Check_File(AppPath + "\rbclogo.jpg") = True Then
            If dr.RowState <> DataRowState.Deleted Then
                dr("FirmLogo") = GetImageData(AppPath + "\rbclogo.jpg")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Style 106 converts the server's getdate() to text and back, dropping the time of day. If no
    ''' row comes back, today's local date is used. ServerDate is stored by formatting to
    ''' dd-MMM-yyyy text and converting back, so it also carries no time.
    ''' </summary>
    Public Function Get_ServerDate() As Date
        Dim ds As New DataSet
        Dim dt As Date, sqlstr As String
        sqlstr = "Select Cast(Convert(Varchar,getdate(),106) as DateTime) as Dts"
        MyWs.RetrData(ds, "MyDate", sqlstr, DsnName, UserName, Passw)
        If ds.Tables("MyDate").Rows.Count > 0 Then
            dt = ds.Tables("MyDate").Rows(0).Item("Dts")
        Else
            dt = Format(Date.Now, "dd-MMM-yyyy")
        End If
        ServerDate = Format(dt, "dd-MMM-yyyy")
        Return dt
    End Function


    ''' <summary>
    ''' Adds the party's bill totals (Amount+TaxAmount) into TotalSale and its voucher debits and
    ''' credits. The credit limit is the party's MaxAmount plus its credits, or 0 when GetData
    ''' returns "". The compared balance is the debits when Chk_DebitBal is set, otherwise the total
    ''' sales. For example, a limit of 50000 plus credits of 20000 gives 70000: sales of 72000 end
    ''' the program, while exactly 70000 passes.
    ''' </summary>
    Public Function CheckBalance(ByVal PartyCode As String, ByVal ExitApplication As Boolean, Optional ByVal Chk_DebitBal As Boolean = False) As Boolean
        Dim ds As New DataSet, sqlstr As String
        Dim cr As Double, dr As Double, MxAmt As String, ValueStock As Double, AvBal As Double

        sqlstr = "Select Case When Sum(Amount+TaxAmount) Is Null Then 0 Else Sum(Amount+TaxAmount) End as TotalSale From TrnBillMain Where SoldBy='" & SqlText(PartyCode) & "'"
        TotalSale = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

        sqlstr = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher Where DrTo='" & SqlText(PartyCode) & "'"
        dr = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

        sqlstr = ""
        sqlstr = "Select Case When Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher Where CrTo='" & SqlText(PartyCode) & "'"
        cr = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

        sqlstr = ""
        sqlstr = "Select Case When MaxAmount Is Null Then 0 Else MaxAmount End as MaxAmount From M_PartyWiseBillCondition Where PartyCode='" & SqlText(PartyCode) & "'"
        MxAmt = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

        If MxAmt = "" Then
            CreditLimit = 0
        Else
            CreditLimit = MxAmt + cr
        End If

        If Chk_DebitBal Then
            AvBal = dr
        Else
            AvBal = TotalSale
        End If


        ' With ExitApplication False the result is always True, but TotalSale and CreditLimit are
        ' still updated as side effects.
        If ExitApplication = True Then
            If AvBal > CreditLimit Then
                MsgBox("Please deposit amount in Company Account.", MsgBoxStyle.Critical, "Check Balance!!!")
                CheckBalance = False
                ObjMain.mnuBilling.Enabled = False
                Application.Exit()
                Dim iProcess As Process
                iProcess = Process.GetCurrentProcess
                iProcess.Kill()
            Else
                CheckBalance = True
                ObjMain.mnuBilling.Enabled = True
            End If
        Else
            CheckBalance = True
        End If
    End Function

    ''' <summary>
    ''' Queries through the web DSN and credentials instead of the main ones. MaxSessId becomes 0
    ''' both when no row comes back and when Max returns NULL.
    ''' </summary>
    Public Sub Get_MaxSessId()
        Dim sqlstr As String = ""
        Dim ds As New DataSet

        sqlstr = "Select Max(SessId) as SessId From MstSessnMaster"
        MyWs.RetrData(ds, "MstSessnMaster", sqlstr, WebDsnName, WebUserName, WebPassw)

        If ds.Tables("MstSessnMaster").Rows.Count = 0 Then
            MaxSessId = 0

            Exit Sub
        Else
            If IsDBNull(ds.Tables("MstSessnMaster").Rows(0).Item("SessId")) Then
                MaxSessId = 0
            Else
                MaxSessId = ds.Tables("MstSessnMaster").Rows(0).Item("SessId")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Available balance is MaxAmount + credits − debits: 50000 + 20000 − 65000 gives 5000. An
    ''' empty MaxAmount counts as 0. Errors are shown and then rethrown to the caller.
    ''' </summary>
    Public Function GetParty_AvailBalance(ByVal PartyCode As String) As Double
        Dim ds As New DataSet, sqlstr As String
        Dim PartyBal As Double, MxAmt As String, dr, cr As Double

        Try
            sqlstr = "Select Case When Sum(Amount) Is Null then 0 else Sum(Amount) end as Debit from TrnVoucher Where DrTo='" & SqlText(PartyCode) & "'"
            dr = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

            sqlstr = ""
            sqlstr = "Select Case when Sum(Amount) is Null then 0 else Sum(Amount) end as Credit  from TrnVoucher Where CrTo='" & SqlText(PartyCode) & "'"
            cr = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

            sqlstr = ""
            sqlstr = "Select Case When MaxAmount Is Null Then 0 Else MaxAmount End as MaxAmount From M_PartyWiseBillCondition Where PartyCode='" & SqlText(PartyCode) & "'"
            MxAmt = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

            If MxAmt = "" Then
                PartyBal = 0
            Else
                PartyBal = MxAmt
            End If

            PartyBal = PartyBal + cr - dr

            Return PartyBal

        Catch myex As System.Exception
            MsgBox(myex.Message)
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Unlike CheckBalance, the limit here excludes credits. It also overwrites the global
    ''' CreditLimit. On error only a message is shown, and the result stays 0.
    ''' </summary>
    Public Function Get_PartyCreditLimit(ByVal PartyCode As String) As Double
        Dim ds As New DataSet, sqlstr As String
        Dim MxAmt As String

        Try


            sqlstr = ""
            sqlstr = "Select Case When MaxAmount Is Null Then 0 Else MaxAmount End as MaxAmount From M_PartyWiseBillCondition Where PartyCode='" & SqlText(PartyCode) & "'"
            MxAmt = MyWs.GetData(sqlstr, DsnName, UserName, Passw)

            If MxAmt = "" Then
                CreditLimit = 0
            Else
                CreditLimit = MxAmt
            End If
            Get_PartyCreditLimit = CreditLimit
        Catch myex As System.Exception
            MsgBox(myex.Message & " PCLmt.001")
        End Try
    End Function

    ''' <summary>
    ''' Runs Query through the web service and binds the table to the combo. AddNewRw appends a row
    ''' with RwString in RwFldName after the query rows. The NoRecordFoundMsg placeholder, with
    ''' value "0", is added only when the table is still empty. Because of that order, the
    ''' placeholder can appear only when AddNewRw is False.
    ''' </summary>
    Public Function Fill_ConditionalCombo(ByVal Query As String, ByVal DisFld As String, ByVal ValFld As String, ByVal TblNm As String, ByVal DisCombo As Windows.Forms.ComboBox, Optional ByVal AddNewRw As Boolean = False, Optional ByVal RwFldName As String = "", Optional ByVal RwString As String = "", Optional ByVal NoRecordFoundMsg As String = "") As String
        Dim dr As DataRow, ds As New DataSet, dt As New DataTable

        Dim sqlstr As String = Query
        Try
            MyWs.RetrData(ds, TblNm, sqlstr, DsnName, UserName, Passw)
            If AddNewRw = True Then
                dr = ds.Tables(TblNm).NewRow()
                dr(RwFldName) = RwString
                ds.Tables(TblNm).Rows.Add(dr)
            End If
            If NoRecordFoundMsg = "" Then
            Else
                If ds.Tables(TblNm).Rows.Count = 0 Then 'Which Value Placed when Rows Not Found 
                    dr = ds.Tables(TblNm).NewRow()
                    dr(DisFld) = NoRecordFoundMsg
                    dr(ValFld) = "0"
                    ds.Tables(TblNm).Rows.Add(dr)
                End If
            End If
            With DisCombo
                ' DataSource is set before DisplayMember and ValueMember; both must name columns
                ' of the table.
                .DataSource = ds.Tables(TblNm)
                .DisplayMember = DisFld
                .ValueMember = ValFld
            End With
        Catch Myex As System.Exception
            MsgBox(Myex.Message & " FlCndnlcmb")
        End Try
    End Function


    Public Function Get_MinimumBillAmount()
        Dim sqlstr As String
        sqlstr = "Select MaxAmount From M_BillCondition"
        ' Reads the MaxAmount column of M_BillCondition, with no filter, into MinBillAmt.
        MinBillAmt = MyWs.GetData(sqlstr, DsnName, UserName, Passw)
    End Function
    ''' <summary>
    ''' Groups the bill's detail lines with a positive Tax by rate, summing NetAmount and TaxAmount.
    ''' It builds one text line per rate: the rate, padding, then the tax amount. Rates of 4
    ''' characters get the widest padding (Spc8), 5 characters the narrowest (Spc6), and any other
    ''' length the middle (Spc7). A bill with no taxed lines yields a single line of zeros.
    ''' </summary>
    Public Function Get_TotalTaxDetail(ByVal BillNo As String) As String
        Dim ApplicableTax As String = ""
        Dim Fn As String = "LoadTaxDetail"
        Dim Spc6 As String = "           "
        Dim Spc7 As String = "            "
        Dim Spc8 As String = "             "
        Dim ds As New DataSet
        Dim i As Integer
        Dim dStr, sqlstr As String
        Dim Spc As String

        ApplicableTax = ""
        dStr = ""
        sqlstr = "Select Sum(NetAmount)Amount,Tax,Sum(TaxAmount)as TaxAmount From TrnBillDetails Where BillNo='" & SqlText(Trim(BillNo)) & "' And Tax>0 Group By Tax"
        MyWs.RetrData(ds, Fn, sqlstr, DsnName, UserName, Passw)
        If ds.Tables(Fn).Rows.Count > 0 Then
            For i = 0 To ds.Tables(Fn).Rows.Count - 1
                dStr = ds.Tables(Fn).Rows(i).Item("Tax")
                If dStr.Length = 4 Then
                    Spc = Spc8
                ElseIf dStr.Length = 5 Then
                    Spc = Spc6
                Else
                    Spc = Spc7
                End If
                ApplicableTax = ApplicableTax & ds.Tables(Fn).Rows(i).Item("Tax") & Spc
                ApplicableTax = ApplicableTax & ds.Tables(Fn).Rows(i).Item("TaxAmount")
                ApplicableTax = ApplicableTax & vbCrLf
            Next
        Else
            Spc = Spc8
            ApplicableTax = "     " & "0" & Spc & "   " & "0"
        End If
        Return ApplicableTax
    End Function

    ''' <summary>
    ''' Reads the first active M_SmsInfo row through cnn, so Con must have opened it. The fields are
    ''' reset first, so if the query fails or returns no rows, IsSendSMS stays "" and Send_SMS sends
    ''' nothing.
    ''' </summary>
    Public Function Get_SMSInfo() As Boolean
        Dim sqlstr As String
        Dim da As New SqlDataAdapter, dt As New DataTable

        ClientID = 0
        UserId = 0
        Password = ""
        IsSendSMS = ""
        sqlstr = "Select * from M_SmsInfo Where ActiveStatus='Y'"
        da = New SqlDataAdapter(sqlstr, cnn)
        Try
            da.Fill(dt)

            ClientID = dt.Rows(0).Item("ClientId")
            UserId = dt.Rows(0).Item("UserId")
            Password = dt.Rows(0).Item("Passw")
            IsSendSMS = dt.Rows(0).Item("IsSend")
            SMSURL = dt.Rows(0).Item("URL")
        Catch myex As System.Exception
            MsgBox(myex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Reloads the SMS settings on every call. It sends only when IsSendSMS is "Y" and the number
    ''' has at least 10 characters, using its last 10. The two template markers in SMSURL are filled
    ''' in, the message is URL-escaped, and the reply is read and discarded. Failures only show a
    ''' message, so billing goes on.
    ''' </summary>
    Public Sub Send_SMS(ByVal BillNo As String, ByVal PartyName As String, ByVal MobileNo As String, ByVal PartyType As String, ByVal BillAmount As Double, ByVal BVValue As Double)
        Get_SMSInfo()
        Dim myCommand As New SqlClient.SqlCommand
        Dim myreader As SqlClient.SqlDataReader
        Dim Sq, Sq1 As String

        If Trim(IsSendSMS) = "Y" Then
            Dim webClnt As New System.Net.WebClient
            Dim dataStream As System.IO.Stream
            Dim sendMsg As String
            Dim sReader As System.IO.StreamReader
            Dim sResponse As String
            Dim mysql As String
            If Len(MobileNo) >= 10 Then
                sendMsg = "Dear " & Trim(PartyType) & ", Bill No. " & Trim(BillNo) & " with Amount " & Val(BillAmount) & " & BV " & Val(BVValue) & " has been generated by " & Trim(PartyName) & ". From " & Trim(CompName) & "."
                Try
                    mysql = SMSURL
                    mysql = Replace(mysql, "<rqmbl>", Right(MobileNo, 10))

                    mysql = Replace(mysql, "<rqsms>", Uri.EscapeDataString(sendMsg))

                    dataStream = webClnt.OpenRead(mysql)
                    sReader = New System.IO.StreamReader(dataStream)
                    sResponse = sReader.ReadToEnd()
                    dataStream.Close()
                    sReader.Close()
                Catch myex As System.Exception
                    MsgBox(myex.Message)
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' The GroupId returned by GetData is converted to Double, so a non-numeric result throws.
    ''' </summary>
    Public Function Get_Party_GroupID(ByVal PartyCode As String) As Double
        Dim SqlStr As String
        SqlStr = "Select GroupId From M_LedgerMaster Where PartyCode='" & SqlText(PartyCode) & "'"
        Get_Party_GroupID = MyWs.GetData(SqlStr, DsnName, UserName, Passw)
    End Function
End Module
