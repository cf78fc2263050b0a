Option Strict Off
Option Explicit On 
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmArtshow))
        '
        'daArtistPrints
        '
        Me.daArtistPrints.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistPrints", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("printno", "printno"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("numberofcopies", "numberofcopies"), New System.Data.Common.DataColumnMapping("price", "price"), New System.Data.Common.DataColumnMapping("numbersold", "numbersold")})})
        Me.daArtistPrints.UpdateCommand = Me.SqlUpdateArtistPrints
        '
        'SqlDeleteArtistPrints
        '
        Me.SqlDeleteArtistPrints.CommandText = "DELETE FROM dbo.prints WHERE (artistid = @Original_artistid) AND (printno = @Orig" & _
        "inal_printno) AND (description = @Original_description) AND (medium = @Original" & _
        "_medium OR @Original_medium IS NULL AND medium IS NULL) AND (numberofcopies = @O" & _
        "riginal_numberofcopies) AND (numbersold = @Original_numbersold) AND (price = @Or" & _
        "iginal_price OR @Original_price IS NULL AND price IS NULL)"
        Me.SqlDeleteArtistPrints.Connection = Me.cnArtshow
        Me.SqlDeleteArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printno", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printno", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_description", System.Data.SqlDbType.VarChar, 80, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "description", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_medium", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "medium", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_numberofcopies", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "numberofcopies", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_numbersold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "numbersold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_price", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "price", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertArtistPrints
        '
        Me.SqlInsertArtistPrints.CommandText = "INSERT INTO dbo.prints(artistid, printno, description, medium, numberofcopies, pr" & _
        "ice, numbersold) VALUES (@artistid, @printno, @description, @medium, @numberofco" & _
        "pies, @price, @numbersold)"
        Me.SqlInsertArtistPrints.Connection = Me.cnArtshow
        Me.SqlInsertArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
        Me.SqlInsertArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printno", System.Data.SqlDbType.Int, 4, "printno"))
        Me.SqlInsertArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 80, "description"))
        Me.SqlInsertArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medium", System.Data.SqlDbType.VarChar, 40, "medium"))
        Me.SqlInsertArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@numberofcopies", System.Data.SqlDbType.Int, 4, "numberofcopies"))
        Me.SqlInsertArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@price", System.Data.SqlDbType.Money, 8, "price"))
        Me.SqlInsertArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@numbersold", System.Data.SqlDbType.Int, 4, "numbersold"))
        '
        'SqlSelectArtistPrints
        '
        Me.SqlSelectArtistPrints.CommandText = "SELECT artistid, printno, description, medium, numberofcopies, price, numbersold " & _
        "FROM dbo.prints WHERE (artistid = @artistid)"
        Me.SqlSelectArtistPrints.Connection = Me.cnArtshow
        Me.SqlSelectArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
        '
        'SqlUpdateArtistPrints
        '
        Me.SqlUpdateArtistPrints.CommandText = "UPDATE dbo.prints SET artistid = @artistid, printno = @printno, description = @des" & _
        "cription, medium = @medium, numberofcopies = @numberofcopies, price = @price, nu" & _
        "mbersold = @numbersold WHERE (artistid = @Original_artistid) AND (printno = @Ori" & _
        "ginal_printno) AND (description = @Original_description) AND (medium = @Origina" & _
        "l_medium OR @Original_medium IS NULL AND medium IS NULL) AND (numberofcopies = @" & _
        "Original_numberofcopies) AND (numbersold = @Original_numbersold) AND (price = @O" & _
        "riginal_price OR @Original_price IS NULL AND price IS NULL)"
        Me.SqlUpdateArtistPrints.Connection = Me.cnArtshow
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printno", System.Data.SqlDbType.Int, 4, "printno"))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 80, "description"))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medium", System.Data.SqlDbType.VarChar, 40, "medium"))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@numberofcopies", System.Data.SqlDbType.Int, 4, "numberofcopies"))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@price", System.Data.SqlDbType.Money, 8, "price"))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@numbersold", System.Data.SqlDbType.Int, 4, "numbersold"))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printno", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printno", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_description", System.Data.SqlDbType.VarChar, 80, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "description", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_medium", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "medium", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_numberofcopies", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "numberofcopies", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_numbersold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "numbersold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateArtistPrints.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_price", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "price", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPrintshopControlDetail
        '
        Me.daPrintshopControlDetail.SelectCommand = Me.SqlSelectPrintshopControlDetail
        Me.daPrintshopControlDetail.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PrintshopControlDetail", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("printno", "printno"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("numberofcopies", "numberofcopies"), New System.Data.Common.DataColumnMapping("numbersold", "numbersold"), New System.Data.Common.DataColumnMapping("price", "price")})})
        '
        'SqlSelectPrintshopControlDetail
        '
        Me.SqlSelectPrintshopControlDetail.CommandText = "SELECT artistid, printno, description, medium, numberofcopies, numbersold, price " & _
        "FROM dbo.prints WHERE (artistid LIKE @artistid)"
        Me.SqlSelectPrintshopControlDetail.Connection = Me.cnArtshow
        Me.SqlSelectPrintshopControlDetail.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
        '
        'daDisplayedArtists
        '
        Me.daDisplayedArtists.SelectCommand = Me.SqlSelectDisplayedArtists
        Me.daDisplayedArtists.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "DisplayedArtists", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("numpieces", "numpieces")})})
        '
        'SqlSelectDisplayedArtists
        '
        Me.SqlSelectDisplayedArtists.CommandText = "SELECT i.firstname, i.lastname, a.artistid," & _
        "(select count(*) from pieces where artistid = a.artistid and state = 'D') AS nu" & _
        "mpieces," & _
        "dbo.YesNo(a.mailin) as mailin," & _
        "dbo.YesNo((select count(distinct artistid) from pieces where artistid = a.artist" & _
        "id and state = 'D' and (minafterauction = 'Y' or afterauction is not null))) as " & _
        "availaa FROM dbo.artinfo i INNER JOIN dbo.artists a ON i.ainfoid = a.ainfoid whe" & _
        "re a.artistid in (select artistid from pieces where state = 'D')"
        Me.SqlSelectDisplayedArtists.Connection = Me.cnArtshow
        '
        'daUncollectedBuyers
        '
        Me.daUncollectedBuyers.SelectCommand = Me.SqlSelectUncollectedBuyers
        Me.daUncollectedBuyers.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "UncollectedBuyers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("bidderid", "bidderid"), New System.Data.Common.DataColumnMapping("numpieces", "numpieces")})})
        '
        'SqlSelectUncollectedBuyers
        '
        Me.SqlSelectUncollectedBuyers.CommandText = "SELECT b.firstname, b.lastname, b.bidderid, COUNT(p.buyerid) AS numpieces FROM db" & _
        "o.bidders b INNER JOIN dbo.pieces p ON b.bidderid = p.buyerid GROUP BY b.firstna" & _
        "me, b.lastname, b.bidderid, p.state HAVING (p.state = 'S')"
        Me.SqlSelectUncollectedBuyers.Connection = Me.cnArtshow
        '
        'daBuyerPayments
        '
        Me.daBuyerPayments.DeleteCommand = Me.SqlDeleteBuyerPayments
        Me.daBuyerPayments.InsertCommand = Me.SqlInsertBuyerPayments
        Me.daBuyerPayments.SelectCommand = Me.SqlSelectBuyerPayments
        Me.daBuyerPayments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BuyerPayments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("paymentid", "paymentid"), New System.Data.Common.DataColumnMapping("buyerid", "buyerid"), New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("amount", "amount"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("received", "received"), New System.Data.Common.DataColumnMapping("teller", "teller")})})
        Me.daBuyerPayments.UpdateCommand = Me.SqlUpdateBuyerPayments
        '
        'SqlDeleteBuyerPayments
        '
        Me.SqlDeleteBuyerPayments.CommandText = "DELETE FROM dbo.buyer_payments WHERE (paymentid = @Original_paymentid)"
        Me.SqlDeleteBuyerPayments.Connection = Me.cnArtshow
        Me.SqlDeleteBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_paymentid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "paymentid", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertBuyerPayments
        '
        Me.SqlInsertBuyerPayments.CommandText = "INSERT INTO dbo.buyer_payments(teller, buyerid, amount, type, pieces, received) V" & _
        "ALUES (@teller, @buyerid, @amount, @type, @pieces, @received)"
        Me.SqlInsertBuyerPayments.Connection = Me.cnArtshow
        Me.SqlInsertBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@teller", System.Data.SqlDbType.VarChar, 7, "teller"))
        Me.SqlInsertBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@buyerid", System.Data.SqlDbType.VarChar, 5, "buyerid"))
        Me.SqlInsertBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@amount", System.Data.SqlDbType.Money, 8, "amount"))
        Me.SqlInsertBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 20, "type"))
        Me.SqlInsertBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pieces", System.Data.SqlDbType.VarChar, 500, "pieces"))
        Me.SqlInsertBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@received", System.Data.SqlDbType.DateTime, 8, "received"))
        '
        'SqlSelectBuyerPayments
        '
        Me.SqlSelectBuyerPayments.CommandText = "SELECT p.paymentid, p.buyerid, b.firstname, b.lastname, p.amount, p.type, p.piece" & _
        "s, p.received, p.teller FROM dbo.buyer_payments p LEFT OUTER JOIN dbo.bidders b " & _
        "ON b.bidderid = p.buyerid"
        Me.SqlSelectBuyerPayments.Connection = Me.cnArtshow
        '
        'SqlUpdateBuyerPayments
        '
        Me.SqlUpdateBuyerPayments.CommandText = "UPDATE dbo.buyer_payments SET teller = @teller, buyerid = @buyerid, amount = @amou" & _
        "nt, type = @type, pieces = @pieces, received = @received WHERE (paymentid = @Ori" & _
        "ginal_paymentid)"
        Me.SqlUpdateBuyerPayments.Connection = Me.cnArtshow
        Me.SqlUpdateBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@teller", System.Data.SqlDbType.VarChar, 7, "teller"))
        Me.SqlUpdateBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@buyerid", System.Data.SqlDbType.VarChar, 5, "buyerid"))
        Me.SqlUpdateBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@amount", System.Data.SqlDbType.Money, 8, "amount"))
        Me.SqlUpdateBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 20, "type"))
        Me.SqlUpdateBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pieces", System.Data.SqlDbType.VarChar, 500, "pieces"))
        Me.SqlUpdateBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@received", System.Data.SqlDbType.DateTime, 8, "received"))
        Me.SqlUpdateBuyerPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_paymentid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "paymentid", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPaymentStats
        '
        Me.daPaymentStats.SelectCommand = Me.SqlSelectPaymentStats
        Me.daPaymentStats.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PaymentStats", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("cash_count", "cash_count"), New System.Data.Common.DataColumnMapping("cash_total", "cash_total"), New System.Data.Common.DataColumnMapping("check_count", "check_count"), New System.Data.Common.DataColumnMapping("check_total", "check_total"), New System.Data.Common.DataColumnMapping("credit_count", "credit_count"), New System.Data.Common.DataColumnMapping("credit_total", "credit_total")})})
        '
        'SqlSelectPaymentStats
        '
        Me.SqlSelectPaymentStats.CommandText = "SELECT (SELECT COUNT(*) FROM buyer_payments WHERE type = 'Cash') AS cash_count, " & _
        "(SELECT SUM(amount) FROM buyer_payments WHERE type = 'Cash') AS cash_total, (SEL" & _
        "ECT COUNT(*) FROM buyer_payments WHERE type = 'CHECK') AS check_count, (SELECT S" & _
        "UM(amount) FROM buyer_payments WHERE type = 'CHECK') AS check_total, (SELECT COU" & _
        "NT(*) FROM buyer_payments WHERE type = 'Credit Card') AS credit_count, (SELECT S" & _
        "UM(amount) FROM buyer_payments WHERE type = 'Credit Card') AS credit_total"
        Me.SqlSelectPaymentStats.Connection = Me.cnArtshow
        '
        'daPrintshopDisplaySheets
        '
        Me.daPrintshopDisplaySheets.SelectCommand = Me.SqlSelectPrintshopSheets
        Me.daPrintshopDisplaySheets.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PrintshopDisplaySheets", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("printno", "printno"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("price", "price")})})
        '
        'SqlSelectPrintshopSheets
        '
        Me.SqlSelectPrintshopSheets.CommandText = "SELECT i.firstname, i.lastname, a.artistid, p.printno, p.description, p.medium, p" & _
        ".price FROM dbo.artinfo i INNER JOIN dbo.artists a ON i.ainfoid = a.ainfoid INNE" & _
        "R JOIN dbo.prints p ON a.artistid = p.artistid WHERE (a.artistid LIKE @artistid" & _
        ")"
        Me.SqlSelectPrintshopSheets.Connection = Me.cnArtshow
        Me.SqlSelectPrintshopSheets.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
        '
        'frmArtshow
        '
        Me.AcceptButton = Me.bBupdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(992, 566)
        Me.Controls.Add(Me.tabArtshow)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmArtshow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Art Show"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.dsArtshow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArtshow.ResumeLayout(False)
        Me.tabArtshow_ArtistInfo.ResumeLayout(False)
        CType(Me.gAIpayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvArtistPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gAIanames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvArtistNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArtshow_Pieces.ResumeLayout(False)
        CType(Me.gPpieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvArtistPieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gPsnames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvArtistShowNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArtshow_ArtistShow.ResumeLayout(False)
        CType(Me.gAartists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvArtistGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArtshow_PrintShop.ResumeLayout(False)
        CType(Me.gPSprints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvArtistPrints, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gPSpsnames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvPrintshopArtists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArtshow_Bidders.ResumeLayout(False)
        CType(Me.gBbnames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvBidderNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArtshow_Payments.ResumeLayout(False)
        Me.grpBPcredit.ResumeLayout(False)
        Me.grpBPcheck.ResumeLayout(False)
        Me.grpBPcash.ResumeLayout(False)
        CType(Me.gBPpayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvBuyerPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabArtshow_Statistics.ResumeLayout(False)
        Me.grpSbuyerswithpieces.ResumeLayout(False)
        CType(Me.gSuncollectedbuyers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvUncollectedBuyers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSartistwithpieces.ResumeLayout(False)
        CType(Me.gSdisplayedartists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvDisplayedArtists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSprintshop.ResumeLayout(False)
        Me.grpSfinancials.ResumeLayout(False)
        Me.grpSfinprintshop.ResumeLayout(False)
        Me.grpSbuyerpayments.ResumeLayout(False)
        Me.grpSbidders.ResumeLayout(False)
        Me.grpSpieces.ResumeLayout(False)
        Me.grpSartists.ResumeLayout(False)
        Me.tabArtshow_Configuration.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gCMDatabases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCoptions.ResumeLayout(False)
        Me.grpCprtcopies.ResumeLayout(False)
        Me.grpCfees.ResumeLayout(False)
        Me.grpCprintshop.ResumeLayout(False)
        Me.grpCdataloc.ResumeLayout(False)
        CType(Me.dsReportData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
