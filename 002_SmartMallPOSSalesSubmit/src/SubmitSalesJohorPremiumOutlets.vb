' Builds one daily sales text file for a mall tenant, can upload it over SFTP, and records the run
' in a process log; it also installs the stored procedure that supplies the sales rows.
' StartProcess first looks up the previous document's terminal, receipt number and cashier for the
' file header. It then runs the integration procedure for the date and turns each returned row
' into record objects, appending each object's Result text between an OPENED and a CLOSED header
' record. The procedure StartProcess calls depends on the POS product setting, so CreateProcedure
' must already have installed the matching procedure from its script.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports SLCommonLib
Imports SLSharedFunctionsLib

Public Class SubmitSalesJohorPremiumOutlets : Inherits SubmitSalesBased

    ''' <summary>
    ''' Reads the sales for dtDocumentDate, then writes, uploads and logs them. Upload and log-write
    ''' failures are added to eRsc, while other failures, such as a failed file write, propagate out
    ''' of the method.
    ''' </summary>
    Public Overrides Sub StartProcess(ByVal dtDocumentDate As Date, ByRef eRsc As SmartAccErrMsgList)
        Dim myAccErr As New SmartAccErrMsgList
        Dim myTable As DataTable
        Dim mySQL As SmartSQLClientCommand
        Dim mySQLLast As SmartSQLClientCommand
        Dim strLastDocumentNo As String
        Dim strLastTerminalID As String
        Dim strLastCashier As String
        Dim objCMD1 As JPO_CMD1

        Dim sbScript As StringBuilder
        Dim sbUpd As StringBuilder

        ' Takes the most recent AcCSM document strictly before the date, ordered by latest date
        ' and then highest number, so the OPENED header points at the last receipt before this
        ' day.
        mySQL = New SmartSQLClientCommand("select top 1 DocumentNo,Terminal,Cashier from AcCSM where DocumentDate<@DocumentDate#d Order By DocumentDate desc, DocumentNo desc")
        mySQL.SetParameter("DocumentDate", dtDocumentDate.Date)
        ' Fallback query returning the earliest document on or after the date. It runs only when
        ' nothing exists before the date, and then supplies terminal and cashier but no receipt
        ' number.
        mySQLLast = New SmartSQLClientCommand("select top 1 Terminal,Cashier from AcCSM where DocumentDate>=@DocumentDate#d Order By DocumentDate, DocumentNo")
        mySQLLast.SetParameter("DocumentDate", dtDocumentDate.Date)
        myTable = mySQL.ExecuteDataTable

        ' Defaults used when AcCSM has no rows at all: an empty receipt number, terminal "01" and
        ' a fixed cashier name. The terminal also becomes part of the output file name.
        strLastDocumentNo = ""
        strLastTerminalID = "01"
        strLastCashier = "SMART"

        If myTable.Rows.Count > 0 Then
            strLastDocumentNo = myTable.Rows(0)("DocumentNo").ToString
            strLastTerminalID = myTable.Rows(0)("Terminal").ToString
            strLastCashier = myTable.Rows(0)("Cashier").ToString
        Else
            Dim myTableLast As DataTable

            myTableLast = mySQLLast.ExecuteDataTable
            If myTableLast.Rows.Count > 0 Then
                strLastTerminalID = myTableLast.Rows(0)("Terminal").ToString
                strLastCashier = myTableLast.Rows(0)("Cashier").ToString
            End If
        End If

        '-- get CSM data
        Dim strScript As String
        Dim DT As DataTable
        Dim cmdDT As SmartSQLClientCommand
        ' The three listed product settings call the alternate procedure name. Every other setting
        ' calls pfMallPOSSalesIntegration, which CreateProcedure installs from one of two other
        ' scripts.
        If SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B" Then
            strScript = "Exec dbo.pfMallPOSSalesIntegration_TouchNPOS @EID#s, @DocumentDate#d"
        Else
            strScript = "Exec dbo.pfMallPOSSalesIntegration @EID#s, @DocumentDate#d"
        End If

        cmdDT = New SmartSQLClientCommand(strScript)
        ' The loop below groups only adjacent rows with equal DocumentNo, so the rows of one CSH
        ' document must come back next to each other to share a single 101 record.
        cmdDT.SetParameter("EID", SmartClientEmbeddedDB.Instance.MyMallJPO.TenantID)
        cmdDT.SetParameter("DocumentDate", dtDocumentDate)
        DT = cmdDT.ExecuteDataTable

        Dim str_Path As String = SmartClientEmbeddedDB.Instance.MyMallJPO.FileExportDirectory

        ' The file name is t{TenantID}_{terminal}_1_{yyMMdd}{HHmm}.txt, with both date parts taken
        ' from dtDocumentDate. For tenant 123 and terminal 01 it starts "t123_01_1_", and a date
        ' with no time part ends in 0000 before ".txt". A backslash is inserted only when the
        ' directory lacks one.
        With SmartClientEmbeddedDB.Instance.MyMallJPO
            If str_Path.EndsWith("\") = True Then
                str_Path = str_Path + String.Format("t{0}_{1}_1_{2}{3}.txt", .TenantID, strLastTerminalID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("HHmm"))
            Else
                str_Path = str_Path + "\" + String.Format("t{0}_{1}_1_{2}{3}.txt", .TenantID, strLastTerminalID, dtDocumentDate.ToString("yyMMdd"), dtDocumentDate.ToString("HHmm"))
            End If
        End With

        sbScript = New StringBuilder

        ' With rows, the file holds the OPENED header, the per-row records, then a CLOSED header
        ' taken from the last row. With no rows, the Else branch writes just the two headers.
        If DT.Rows.Count > 0 Then
            ' objCMD1 is kept and reused for the CLOSED header below, so the Tran_File_No of 1 set
            ' here also carries into the closing record.
            objCMD1 = New JPO_CMD1
            With objCMD1
                '  ======, Tenant_No, POS_No, Receipt_No, CreateDate, CreateTime, User_ID, Sale_Date, , , , , , , , 
                .File_Stat = "OPENED"
                .Tran_File_No = 1
                .Tenant_No = SmartClientEmbeddedDB.Instance.MyMallJPO.TenantID
                .POS_No = strLastTerminalID
                .Receipt_No = strLastDocumentNo
                .CreateDate = Now.ToString("yyyyMMdd")
                .CreateTime = Now.ToString("HH:mm:ss")
                .User_ID = strLastCashier
                .Sale_Date = dtDocumentDate.ToString("yyyyMMdd")

                sbScript.AppendLine(.Result)
            End With

            ' i is also advanced inside the CSH grouping loop below. VB lets a For body change its
            ' counter, so Next steps past the rows already consumed.
            For i As Integer = 0 To DT.Rows.Count - 1
                ' Writes one 101 receipt header per pass, with fixed shift 1, training N and
                ' status SALE. For a CSH document spread over several rows, only its first row
                ' reaches here because the grouping loop consumes the rest.
                With New JPO_CMD101
                    '  ======, Receipt_No, Shift_No, DocumentDate, DocumentTime, User_ID, 
                    .Receipt_No = DT.Rows(i)("DocumentNo").ToString
                    .Shift_No = "1"
                    .DocumentDate = Format(DT.Rows(i)("DocumentDate"), "yyyyMMdd")
                    .DocumentTime = Format(DT.Rows(i)("DocumentTime"), "HH:mm:ss")
                    .User_ID = DT.Rows(i)("Cashier").ToString
                    .Manual_Receipt = ""
                    .Refund_Receipt = ""
                    .Reason_Code = ""
                    .SalesMan_Code = DT.Rows(i)("SalesPerson").ToString
                    .Table_No = DT.Rows(i)("TableNo").ToString
                    .Cust_Count = CInt(DT.Rows(i)("CustCount"))
                    .Training = "N"
                    .Tran_Status = "SALE"
                    sbScript.AppendLine(.Result)
                End With

                ' blnStart is true when the next row belongs to the same document, meaning more
                ' item lines of this receipt follow.
                Dim blnStart As Boolean
                If DT.Rows(i)("DocumentType") = "CSH" Then
                    If i = DT.Rows.Count - 1 Then
                        blnStart = False
                    ElseIf DT.Rows(i + 1)("DocumentNo").ToString = DT.Rows(i)("DocumentNo").ToString Then
                        blnStart = True
                    Else
                        blnStart = False
                    End If

                    ' A single-row document gets one 111 item record. The grouped branch below
                    ' builds exactly the same fields, once per row.
                    If Not blnStart Then
                        With New JPO_CMD111
                            '  ======, Item_Code, Item_Qty, Org_Price, New_Price, Item_Flag, Tax_Code, Discount_Code, Discount_Amt, Item_Dept, Item_Catg, Label_Keys, Item_Comm, Item_NSales, Discount_By, Discount_Sign, Item_STax, PLU_Code, , , , , , 
                            .Item_Code = DT.Rows(i)("StockID").ToString
                            .Item_Qty = CDec(DT.Rows(i)("UomQty"))
                            .Org_Price = CDec(DT.Rows(i)("Price"))
                            .New_Price = CDec(DT.Rows(i)("Price"))
                            .Item_Flag = ""
                            .Tax_Code = "NA"
                            .Discount_Code = ""
                            .Discount_Amt = CDec(DT.Rows(i)("DiscountD"))
                            .Item_Dept = "COM"
                            .Item_Catg = "NA"
                            .Label_Keys = ""
                            .Item_Comm = ""
                            .Item_NSales = CDec(DT.Rows(i)("ItemTotal"))
                            .Discount_By = CDec(DT.Rows(i)("DiscountD"))
                            .Discount_Sign = "$"
                            .Item_STax = 0
                            .PLU_Code = ""

                            sbScript.AppendLine(.Result)
                        End With
                    Else
                        ' Example with DocumentNo A, A, B in rows 0-2: at i=0 blnStart is true, so
                        ' the loop writes row 0, sees row 1 is also A and moves i to 1. It then
                        ' writes row 1, sees B and stops. The payment records below read row 1,
                        ' and Next moves on to row 2.
                        Do While blnStart
                            With New JPO_CMD111
                                '  ======, Item_Code, Item_Qty, Org_Price, New_Price, Item_Flag, Tax_Code, Discount_Code, Discount_Amt, Item_Dept, Item_Catg, Label_Keys, Item_Comm, Item_NSales, Discount_By, Discount_Sign, Item_STax, PLU_Code, , , , , , 
                                .Item_Code = DT.Rows(i)("StockID").ToString
                                .Item_Qty = CDec(DT.Rows(i)("UomQty"))
                                .Org_Price = CDec(DT.Rows(i)("Price"))
                                .New_Price = CDec(DT.Rows(i)("Price"))
                                .Item_Flag = ""
                                .Tax_Code = "NA"
                                .Discount_Code = ""
                                .Discount_Amt = CDec(DT.Rows(i)("DiscountD"))
                                .Item_Dept = "COM"
                                .Item_Catg = "NA"
                                .Label_Keys = ""
                                .Item_Comm = ""
                                .Item_NSales = CDec(DT.Rows(i)("ItemTotal"))
                                .Discount_By = CDec(DT.Rows(i)("DiscountD"))
                                .Discount_Sign = "$"
                                .Item_STax = 0
                                .PLU_Code = ""

                                sbScript.AppendLine(.Result)
                            End With

                            ' The last-row check comes first so that DT.Rows(i + 1) is never read
                            ' past the end of the table.
                            If i = DT.Rows.Count - 1 Then
                                blnStart = False
                            ElseIf DT.Rows(i + 1)("DocumentNo").ToString = DT.Rows(i)("DocumentNo").ToString Then
                                blnStart = True
                                i = i + 1
                            Else
                                blnStart = False
                            End If
                        Loop
                    End If
                End If

                ' Deposit rows are never grouped, so each DEP row gets its own 101 header and one
                ' 115 deposit record, whose Flag is the row's DepositStatus.
                If DT.Rows(i)("DocumentType").ToString = "DEP" Then
                    With New JPO_CMD115
                        '  ======, Flag, Tax_Code, Tax_Type, Tax_Exempt, Dep_Amount, Tax_Amount, 
                        .Flag = DT.Rows(i)("DepositStatus").ToString
                        .Tax_Code = "NA"
                        .Tax_Type = "E"
                        .Tax_Exempt = "Y"
                        .Dep_Amount = CDec(DT.Rows(i)("Deposit"))
                        .Tax_Amount = 0.0
                        sbScript.AppendLine(.Result)
                    End With
                End If

                'modify insert DEP payment
                If DT.Rows(i)("DocumentType").ToString = "DEP" And (DT.Rows(i)("DepositStatus").ToString = "C" Or DT.Rows(i)("DepositStatus").ToString = "R") Then
                    If DT.Rows(i)("DepositCash") <> 0 Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = "T"
                            .Payment_Name = "Cash"
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("DepositCash"))
                            .Remarks_1 = ""
                            .Remark_2 = ""
                            .Base_Amt = CDec(DT.Rows(i)("DepositCash"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    ' The card tender uses the card type as its payment name and puts the card
                    ' number and approval code into the two remark fields.
                    If DT.Rows(i)("DepositCard") <> 0 Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = "T"
                            .Payment_Name = DT.Rows(i)("CardType").ToString
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("DepositCard"))
                            .Remarks_1 = DT.Rows(i)("CardNo").ToString
                            .Remark_2 = DT.Rows(i)("ApprovalCode").ToString
                            .Base_Amt = CDec(DT.Rows(i)("DepositCard"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    If DT.Rows(i)("DepositOther") <> 0 Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = "T"
                            .Payment_Name = "Other"
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("DepositOther"))
                            .Remarks_1 = ""
                            .Remark_2 = ""
                            .Base_Amt = CDec(DT.Rows(i)("DepositOther"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If
                End If

                'modify insert CSH payment

                If DT.Rows(i)("DocumentType").ToString = "CSH" Then

                    ' A cash sale that uses a deposit gets a 115 record flagged U with the deposit
                    ' amount, written before the 121 totals.
                    If DT.Rows(i)("Deposit") <> 0 Then
                        With New JPO_CMD115
                            '  ======, Flag, Tax_Code, Tax_Type, Tax_Exempt, Dep_Amount, Tax_Amount, 
                            .Flag = "U"
                            .Tax_Code = ""
                            .Tax_Type = "E"
                            .Tax_Exempt = "Y"
                            .Dep_Amount = CDec(DT.Rows(i)("Deposit"))
                            .Tax_Amount = 0.0
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    ' Writes the 121 totals for the document: Tax1 goes into Charges, Tax into Tax
                    ' and RoundAmt into the rounding field. Cess, other charges and discount
                    ' percent are fixed at zero.
                    With New JPO_CMD121
                        '  ======, Sales, Discount, Cess, Charges, Tax, Tax_Type, Exempt_Gst, Discount_Code, Other_Chg, Discount_Per, Rounding_Amt, 
                        .Sales = CDec(DT.Rows(i)("Amount"))
                        .Discount = CDec(DT.Rows(i)("Discount"))
                        .Cess = 0.0
                        .Charges = CDec(DT.Rows(i)("Tax1"))
                        .Tax = CDec(DT.Rows(i)("Tax"))
                        .Tax_Type = "E"
                        .Exempt_Gst = "N"
                        .Discount_Code = ""
                        .Other_Chg = 0.0
                        .Discount_Per = 0.0
                        .Rounding_Amt = CDec(DT.Rows(i)("RoundAmt"))

                        sbScript.AppendLine(.Result)
                    End With

                    ' The sign of Amount picks the tender type. Zero or positive gives T; negative
                    ' gives C and flips any negative Cash, Card and Other to positive. For
                    ' example, Amount -50 with Cash -50 writes a Cash line of type C with amount
                    ' 50. The flipped values are written back into DT.Rows(i).
                    Dim strType As String
                    If DT.Rows(i)("Amount") >= 0 Then
                        strType = "T"
                    Else
                        strType = "C"
                        If DT.Rows(i)("Cash") < 0 Then
                            DT.Rows(i)("Cash") = DT.Rows(i)("Cash") * -1
                        End If
                        If DT.Rows(i)("Card") < 0 Then
                            DT.Rows(i)("Card") = DT.Rows(i)("Card") * -1
                        End If
                        If DT.Rows(i)("Other") < 0 Then
                            DT.Rows(i)("Other") = DT.Rows(i)("Other") * -1
                        End If
                    End If

                    If DT.Rows(i)("Cash") <> 0 Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = strType
                            .Payment_Name = "Cash"
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("Cash"))
                            .Remarks_1 = ""
                            .Remark_2 = ""
                            .Base_Amt = CDec(DT.Rows(i)("Cash"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    ' A numeric column used as an If condition is True when nonzero, so this test
                    ' and the ones below write a record only for nonzero amounts. Change is always
                    ' written as a type C cash line.
                    If DT.Rows(i)("Change") Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = "C"
                            .Payment_Name = "Cash"
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("Change"))
                            .Remarks_1 = ""
                            .Remark_2 = ""
                            .Base_Amt = CDec(DT.Rows(i)("Change"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    If DT.Rows(i)("Card") Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = strType
                            .Payment_Name = DT.Rows(i)("CardType").ToString
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("Card"))
                            .Remarks_1 = DT.Rows(i)("CardNo").ToString
                            .Remark_2 = DT.Rows(i)("ApprovalCode").ToString
                            .Base_Amt = CDec(DT.Rows(i)("Card"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    If DT.Rows(i)("Other") Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = strType
                            .Payment_Name = "Other"
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("Other"))
                            .Remarks_1 = ""
                            .Remark_2 = ""
                            .Base_Amt = CDec(DT.Rows(i)("Other"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    ' Voucher and Coupon lines are always type T and, unlike Cash, Card and Other,
                    ' are not sign-flipped for a negative sale.
                    If DT.Rows(i)("Voucher") Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = "T"
                            .Payment_Name = "Voucher"
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("Voucher"))
                            .Remarks_1 = ""
                            .Remark_2 = ""
                            .Base_Amt = CDec(DT.Rows(i)("Voucher"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If

                    If DT.Rows(i)("Coupon") Then
                        With New JPO_CMD131
                            '  ======, Type, Payment_Name, Curr_Code, Buy_Rate, Amount, Remarks_1, Remark_2, Base_Amt, 
                            .Type = "T"
                            .Payment_Name = "Coupon"
                            .Curr_Code = DT.Rows(i)("Currency").ToString
                            .Buy_Rate = DT.Rows(i)("ExchangeRate")
                            .Amount = CDec(DT.Rows(i)("Coupon"))
                            .Remarks_1 = ""
                            .Remark_2 = ""
                            .Base_Amt = CDec(DT.Rows(i)("Coupon"))
                            sbScript.AppendLine(.Result)
                        End With
                    End If
                End If
            Next


            ' The CLOSED record reuses objCMD1 and takes terminal, receipt and cashier from the
            ' last row of DT. Append rather than AppendLine leaves no newline after the final
            ' record.
            With objCMD1
                '  ======, Tenant_No, POS_No, Receipt_No, CreateDate, CreateTime, User_ID, Sale_Date, , , , , , , , 
                .File_Stat = "CLOSED"
                .Tenant_No = SmartClientEmbeddedDB.Instance.MyMallJPO.TenantID
                .POS_No = DT.Rows(DT.Rows.Count - 1)("Terminal").ToString
                .Receipt_No = DT.Rows(DT.Rows.Count - 1)("DocumentNo").ToString
                .CreateDate = Now.ToString("yyyyMMdd")
                .CreateTime = Now.ToString("HH:mm:ss")
                .User_ID = DT.Rows(DT.Rows.Count - 1)("Cashier").ToString
                .Sale_Date = dtDocumentDate.ToString("yyyyMMdd")

                sbScript.Append(.Result)
            End With
        Else
            ' With no sales for the date, the file still gets an OPENED header built from the
            ' previous-document values and a CLOSED header with an empty receipt number. An empty
            ' day therefore still produces a file that can be uploaded.
            objCMD1 = New JPO_CMD1
            With objCMD1
                '  ======, Tenant_No, POS_No, Receipt_No, CreateDate, CreateTime, User_ID, Sale_Date, , , , , , , , 
                .File_Stat = "OPENED"
                .Tran_File_No = 1
                .Tenant_No = SmartClientEmbeddedDB.Instance.MyMallJPO.TenantID
                .POS_No = strLastTerminalID
                .Receipt_No = strLastDocumentNo
                .CreateDate = Now.ToString("yyyyMMdd")
                .CreateTime = Now.ToString("HH:mm:ss")
                .User_ID = strLastCashier
                .Sale_Date = dtDocumentDate.ToString("yyyyMMdd")

                sbScript.AppendLine(.Result)
            End With

            With objCMD1
                '  ======, Tenant_No, POS_No, Receipt_No, CreateDate, CreateTime, User_ID, Sale_Date, , , , , , , , 
                .File_Stat = "CLOSED"
                .Tenant_No = SmartClientEmbeddedDB.Instance.MyMallJPO.TenantID
                .POS_No = strLastTerminalID
                .Receipt_No = ""
                .CreateDate = Now.ToString("yyyyMMdd")
                .CreateTime = Now.ToString("HH:mm:ss")
                .User_ID = strLastCashier
                .Sale_Date = dtDocumentDate.ToString("yyyyMMdd")

                sbScript.Append(.Result)
            End With
        End If

        ' Overwrites any existing file of the same name and writes the text as UTF-16
        ' (Encoding.Unicode).
        File.WriteAllText(str_Path, sbScript.ToString, Encoding.Unicode)

        Dim ftpRemotePath As String = SmartClientEmbeddedDB.Instance.MyMallJPO.MallFtpRemotePath

        ' A trailing slash is added only to a non-empty remote path. An empty path leaves the
        ' upload target as the bare file name.
        If ftpRemotePath <> "" Then
            If Not ftpRemotePath.EndsWith("/") Then ftpRemotePath = ftpRemotePath & "/"
        End If

        ' Uploads only when IsUploadToFtp is exactly "Y" and the file exists. The port setting is
        ' converted to an integer inside the Try, so a non-numeric port is reported like any
        ' connection error.
        With SmartClientEmbeddedDB.Instance.MyMallJPO
            '-- Upload to Ftp
            If .IsUploadToFtp.Equals("Y") Then
                If File.Exists(str_Path) Then
                    Using mySftp As New ComponentPro.Net.Sftp
                        Try
                            mySftp.Encoding = Encoding.Default
                            mySftp.Connect(.MallFtpAddress, Convert.ToInt32(.MallFtpPortNo))
                            mySftp.Authenticate(.MallFtpUserName, .MallFtpPassword)
                            mySftp.UploadFile(str_Path, ftpRemotePath & Path.GetFileName(str_Path))
                        Catch ex As Exception
                            ' A failed upload is recorded in eRsc and processing continues, so the
                            ' process log below is still updated.
                            eRsc.Add(String.Format("File {0} unable to upload to Mall Ftp. {1}", str_Path, ex.Message))
                        Finally
                            ' Disconnect runs in Finally on both the success and the failure path,
                            ' before Using disposes the client.
                            mySftp.Disconnect()
                        End Try
                    End Using
                End If
            End If
        End With

        ' Upsert keyed on DocumentDate: inserts the first log row for a date, otherwise updates
        ' that row's last process date and time.
        sbUpd = New StringBuilder
        With sbUpd
            .AppendLine("IF NOT EXISTS (Select 1 From dbo.AcMallProcessLog WHERE DocumentDate = @DocumentDate#d) BEGIN")
            .AppendLine("INSERT INTO dbo.AcMallProcessLog(DocumentDate, LastProcessDate, LastProcessTime)")
            .AppendLine(" VALUES(@DocumentDate#d, @LastProcessDate#d, @LastProcessTime#t)")
            .AppendLine("END")
            .AppendLine("ELSE BEGIN")
            .AppendLine("UPDATE AcMallProcessLog SET LastProcessDate = @LastProcessDate#d, LastProcessTime = @LastProcessTime#t WHERE DocumentDate = @DocumentDate#d ")
            .AppendLine("END")
        End With

        mySQL = New SmartSQLClientCommand(sbUpd.ToString)
        ' The upsert runs once for each row of DT with the same parameters each time, which still
        ' leaves a single log row per date. When DT is empty, nothing is logged for the date.
        For Each dr As DataRow In DT.Rows
            With mySQL
                .SetParameter("DocumentDate", dtDocumentDate)
                .SetParameter("LastProcessDate", Now.Date)
                .SetParameter("LastProcessTime", Now)
                .ExecuteNonQueryCommand(myAccErr)
            End With
        Next

        ' Log-write errors gathered across all executions are passed back to the caller as one
        ' text entry.
        If myAccErr.Count > 0 Then eRsc.Add(myAccErr.Text)
    End Sub

    ''' <summary>
    ''' Installs the sales integration procedure by running a SQL script from the application
    ''' folder, chosen by the POS product setting. A missing script file does nothing, and failures
    ''' are shown in a message box instead of being returned.
    ''' </summary>
    Public Overrides Sub CreateProcedure()
        Dim myAccErr As New SmartAccErrMsgList
        Dim blnCommandFailed As Boolean

        Try
            Dim mySQL As New SmartSQLClientCommand(String.Empty)
            Dim sqlScriptPath As String = String.Empty
            ' There are three script choices: one folder for a single product setting, the
            ' alternate-procedure script for the three listed settings, and a plain script for
            ' everything else. The last two create the procedure names that StartProcess executes.
            If SmartClientEmbeddedDB.Instance().POSProduct = "Smart POS" Then
                sqlScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\JohorPremiumOutlets\SmartPOS\pfMallPOSSalesIntegration.sql"
            ElseIf SmartClientEmbeddedDB.Instance().POSProduct = "Touch N POS" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneEz" Or SmartClientEmbeddedDB.Instance().POSProduct = "OneF&B" Then
                sqlScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\JohorPremiumOutlets\TouchPOS\pfMallPOSSalesIntegration_TouchNPOS.sql"
            Else
                sqlScriptPath = Path.GetDirectoryName(Application.ExecutablePath) + "\Mall API\Script\JohorPremiumOutlets\TouchPOS\pfMallPOSSalesIntegration.sql"
            End If

            If IO.File.Exists(sqlScriptPath) Then
                ' Splits the script into batches at each line starting with GO in any case, since
                ' GO is a batch separator rather than SQL a command can run. The matched GO text
                ' is removed by the split.
                Dim regex As New Regex("^GO", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
                Dim sqlScripts As String() = regex.Split(IO.File.ReadAllText(sqlScriptPath))
                Dim tempAccErr As New SmartAccErrMsgList
                ' Batches run in order on the same command object. Errors reported through
                ' tempAccErr let later batches still run, while a thrown exception ends the loop.
                For Each sqlScript As String In sqlScripts
                    mySQL.SQL = sqlScript
                    Try
                        mySQL.ExecuteNonQueryCommand(tempAccErr)
                    Catch ex As Exception
                        ' An exception stops the remaining batches, and the batches before it stay
                        ' applied. Batch failures are shown to the user after the loop.
                        blnCommandFailed = True
                        Exit For
                    End Try
                Next
                ' All collected batch errors are shown together in one message after the loop.
                If tempAccErr.Count > 0 Then
                    MessageBox.Show(tempAccErr.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            ' Anything thrown outside the batch loop, such as a failed script read, is shown with
            ' its full exception text.
            myAccErr.Add(ex.ToString)
            MessageBox.Show(myAccErr.Text, "Failed to execute CreateProcedure", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
