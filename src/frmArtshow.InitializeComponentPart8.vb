Option Strict Off
Option Explicit On
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form

<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
		'	
		'SqlUpdateArtistPieces
		'	
		Me.SqlUpdateArtistPieces.CommandText = "UPDATE dbo.pieces SET artistid = @Param1, pieceno = @pieceno, description = @descr" & _
			"iption, medium = @medium, printno = @printno, printrun = @printrun, minbid = @mi" & _
			"nbid, quicksale = @quicksale, afterauction = @afterauction, minafterauction = @m" & _
			"inafterauction, state = @state, buyerid = @buyerid, sold = @sold, auctionseq = @" & _
			"auctionseq WHERE (artistid = @Original_artistid) AND (pieceno = @Original_pieceno" & _
			") AND (afterauction = @Original_afterauction OR @Original_afterauction IS NULL A" & _
			"ND afterauction IS NULL) AND (auctionseq = @Original_auctionseq OR @Original_au" & _
			"ctionseq IS NULL AND auctionseq IS NULL) AND (buyerid = @Original_buyerid OR @Or" & _
			"iginal_buyerid IS NULL AND buyerid IS NULL) AND (description = @Original_descrip" & _
			"tion) AND (medium = @Original_medium OR @Original_medium IS NULL AND medium IS N" & _
			"ULL) AND (minafterauction = @Original_minafterauction) AND (minbid = @Original_m" & _
			"inbid OR @Original_minbid IS NULL AND minbid IS NULL) AND (printno = @Original_pr" & _
			"intno OR @Original_printno IS NULL AND printno IS NULL) AND (printrun = @Original" & _
			"_printrun OR @Original_printrun IS NULL AND printrun IS NULL) AND (quicksale = @O" & _
			"riginal_quicksale OR @Original_quicksale IS NULL AND quicksale IS NULL) AND (sold" & _
			" = @Original_sold OR @Original_sold IS NULL AND sold IS NULL) AND (state = @Origi" & _
			"nal_state)"
		Me.SqlUpdateArtistPieces.Connection = Me.cnArtshow
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Param1", System.Data.SqlDbType.NVarChar, 4, "artistid"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pieceno", System.Data.SqlDbType.Int, 4, "pieceno"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.NVarChar, 80, "description"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medium", System.Data.SqlDbType.NVarChar, 40, "medium"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printno", System.Data.SqlDbType.Int, 4, "printno"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printrun", System.Data.SqlDbType.Int, 4, "printrun"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@minbid", System.Data.SqlDbType.Money, 8, "minbid"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@quicksale", System.Data.SqlDbType.Money, 8, "quicksale"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@afterauction", System.Data.SqlDbType.Money, 8, "afterauction"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@minafterauction", System.Data.SqlDbType.NVarChar, 1, "minafterauction"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.NVarChar, 1, "state"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@buyerid", System.Data.SqlDbType.NVarChar, 5, "buyerid"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sold", System.Data.SqlDbType.Money, 8, "sold"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@auctionseq", System.Data.SqlDbType.Int, 4, "auctionseq"))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.NVarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_pieceno", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "pieceno", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_afterauction", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "afterauction", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_auctionseq", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "auctionseq", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_buyerid", System.Data.SqlDbType.NVarChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "buyerid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_description", System.Data.SqlDbType.NVarChar, 80, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "description", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_medium", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "medium", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_minafterauction", System.Data.SqlDbType.NVarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "minafterauction", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_minbid", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "minbid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printno", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printno", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printrun", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printrun", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_quicksale", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "quicksale", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_sold", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "sold", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_state", System.Data.SqlDbType.NVarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "state", System.Data.DataRowVersion.Original, Nothing))
		'	
		'daPieceStates
		'	
		Me.daPieceStates.SelectCommand = Me.SqlSelectPieceStates
		Me.daPieceStates.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PieceStates", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("pstateid", "pstateid"), New System.Data.Common.DataColumnMapping("pstatename", "pstatename")})})
		'	
		'SqlSelectPieceStates
		'	
		Me.SqlSelectPieceStates.CommandText = "SELECT pstateid, pstatename FROM dbo.piecestates"
		Me.SqlSelectPieceStates.Connection = Me.cnArtshow
		'	
		'daBidderNames
		'	
		Me.daBidderNames.SelectCommand = Me.SqlSelectBidderNames
		Me.daBidderNames.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BidderNames", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("bidderid", "bidderid"), _
		New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname")})})
		'	
		'SqlSelectBidderNames
		'	
		Me.SqlSelectBidderNames.CommandText = "SELECT bidderid, firstname, lastname FROM dbo.bidders"
		Me.SqlSelectBidderNames.Connection = Me.cnArtshow
		'	
		'daBidderInfo
		'	
		Me.daBidderInfo.DeleteCommand = Me.SqlDeleteBidderInfo
		Me.daBidderInfo.InsertCommand = Me.SqlInsertBidderInfo
		Me.daBidderInfo.SelectCommand = Me.SqlSelectBidderInfo
		Me.daBidderInfo.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BidderInfo", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("bidderid", "bidderid"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), _
		New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("fanname", "fanname"), New System.Data.Common.DataColumnMapping("address1", "address1"), New System.Data.Common.DataColumnMapping("address2", "address2"), _
		New System.Data.Common.DataColumnMapping("city", "city"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("zip", "zip"), New System.Data.Common.DataColumnMapping("country", "country"), _
		New System.Data.Common.DataColumnMapping("phone", "phone"), New System.Data.Common.DataColumnMapping("email", "email"), New System.Data.Common.DataColumnMapping("agent", "agent"), New System.Data.Common.DataColumnMapping("comment", "comment")})})
		Me.daBidderInfo.UpdateCommand = Me.SqlUpdateBidderInfo
		'	
		'SqlDeleteBidderInfo
		'	
		Me.SqlDeleteBidderInfo.CommandText = "DELETE FROM dbo.bidders WHERE (bidderid = @Original_bidderid) AND (address1 = @Ori" & _
			"ginal_address1 OR @Original_address1 IS NULL AND address1 IS NULL) AND (address2" & _
			" = @Original_address2 OR @Original_address2 IS NULL AND address2 IS NULL) AND (a" & _
			"gent = @Original_agent OR @Original_agent IS NULL AND agent IS NULL) AND (city ="& _
			" @Original_city OR @Original_city IS NULL AND city IS NULL) AND (comment = @Orig" & _
			"inal_comment OR @Original_comment IS NULL AND comment IS NULL) AND (country = @Or" & _
			"iginal_country OR @Original_country IS NULL AND country IS NULL) AND (email = @Or" & _
			"iginal_email OR @Original_email IS NULL AND email IS NULL) AND (fanname = @Origin" & _
			"al_fanname OR @Original_fanname IS NULL AND fanname IS NULL) AND (firstname = @Or" & _
			"iginal_firstname OR @Original_firstname IS NULL AND firstname IS NULL) AND (lastn" & _
			"ame = @Original_lastname OR @Original_lastname IS NULL AND lastname IS NULL) AND " & _
			"(phone = @Original_phone OR @Original_phone IS NULL AND phone IS NULL) AND (state" & _
			" = @Original_state OR @Original_state IS NULL AND state IS NULL) AND (zip = @Orig" & _
			"inal_zip OR @Original_zip IS NULL AND zip IS NULL)"
		Me.SqlDeleteBidderInfo.Connection = Me.cnArtshow
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_bidderid", System.Data.SqlDbType.NVarChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bidderid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address1", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address2", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_agent", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "agent", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_city", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "city", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_comment", System.Data.SqlDbType.NVarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "comment", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_country", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "country", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_email", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "email", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_fanname", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "fanname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_firstname", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "firstname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_lastname", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "lastname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_phone", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "phone", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_state", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "state", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_zip", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "zip", System.Data.DataRowVersion.Original, Nothing))
		'	
		'SqlInsertBidderInfo
		'	
		Me.SqlInsertBidderInfo.CommandText = "EXEC sp_add_bidder @lastname, @firstname, @fanname, @address1, @address2, @city, " & _
			"@state, @zip, @country, @phone, @email, @agent, @comment, @bidderid"
		Me.SqlInsertBidderInfo.Connection = Me.cnArtshow
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@bidderid", System.Data.SqlDbType.NVarChar, 5, "bidderid"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@lastname", System.Data.SqlDbType.NVarChar, 40, "lastname"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@firstname", System.Data.SqlDbType.NVarChar, 40, "firstname"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fanname", System.Data.SqlDbType.NVarChar, 40, "fanname"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address1", System.Data.SqlDbType.NVarChar, 50, "address1"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address2", System.Data.SqlDbType.NVarChar, 50, "address2"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city", System.Data.SqlDbType.NVarChar, 30, "city"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.NVarChar, 20, "state"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip", System.Data.SqlDbType.NVarChar, 10, "zip"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@country", System.Data.SqlDbType.NVarChar, 20, "country"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone", System.Data.SqlDbType.NVarChar, 20, "phone"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email", System.Data.SqlDbType.NVarChar, 40, "email"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@agent", System.Data.SqlDbType.NVarChar, 40, "agent"))
		Me.SqlInsertBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@comment", System.Data.SqlDbType.NVarChar, 60, "comment"))
		'	
		'SqlSelectBidderInfo
		'	
		Me.SqlSelectBidderInfo.CommandText = "SELECT bidderid, lastname, firstname, fanname, address1, address2, city, state, z" & _
			"ip, country, phone, email, agent, comment FROM dbo.bidders WHERE (bidderid = @bid" & _
			"derid)"
		Me.SqlSelectBidderInfo.Connection = Me.cnArtshow
		Me.SqlSelectBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@bidderid", System.Data.SqlDbType.NVarChar, 5, "bidderid"))
		'	
		'SqlUpdateBidderInfo
		'	
		Me.SqlUpdateBidderInfo.CommandText = "UPDATE dbo.bidders SET bidderid = @Param1, lastname = @lastname, firstname = @fir" & _
			"stname, fanname = @fanname, address1 = @address1, address2 = @address2, city = @c" & _
			"ity, state = @state, zip = @zip, country = @country, phone = @phone, email = @em" & _
			"ail, agent = @agent, comment = @comment WHERE (bidderid = @Original_bidderid) AN" & _
			"D (address1 = @Original_address1 OR @Original_address1 IS NULL AND address1 IS N" & _
			"ULL) AND (address2 = @Original_address2 OR @Original_address2 IS NULL AND addres" & _
			"s2 IS NULL) AND (agent = @Original_agent OR @Original_agent IS NULL AND agent IS" & _
			" NULL) AND (city = @Original_city OR @Original_city IS NULL AND city IS NULL) AN" & _
			"D (comment = @Original_comment OR @Original_comment IS NULL AND comment IS NULL)" & _
			" AND (country = @Original_country OR @Original_country IS NULL AND country IS NUL" & _
			"L) AND (email = @Original_email OR @Original_email IS NULL AND email IS NULL) AND" & _
			" (fanname = @Original_fanname OR @Original_fanname IS NULL AND fanname IS NULL) A" & _
			"ND (firstname = @Original_firstname OR @Original_firstname IS NULL AND firstname " & _
			"IS NULL) AND (lastname = @Original_lastname OR @Original_lastname IS NULL AND las" & _
			"tname IS NULL) AND (phone = @Original_phone OR @Original_phone IS NULL AND phone " & _
			"IS NULL) AND (state = @Original_state OR @Original_state IS NULL AND state IS NUL" & _
			"L) AND (zip = @Original_zip OR @Original_zip IS NULL AND zip IS NULL)"
		Me.SqlUpdateBidderInfo.Connection = Me.cnArtshow
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Param1", System.Data.SqlDbType.NVarChar, 5, "bidderid"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@lastname", System.Data.SqlDbType.NVarChar, 40, "lastname"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@firstname", System.Data.SqlDbType.NVarChar, 40, "firstname"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fanname", System.Data.SqlDbType.NVarChar, 40, "fanname"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address1", System.Data.SqlDbType.NVarChar, 50, "address1"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address2", System.Data.SqlDbType.NVarChar, 50, "address2"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city", System.Data.SqlDbType.NVarChar, 30, "city"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.NVarChar, 20, "state"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip", System.Data.SqlDbType.NVarChar, 10, "zip"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@country", System.Data.SqlDbType.NVarChar, 20, "country"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone", System.Data.SqlDbType.NVarChar, 20, "phone"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email", System.Data.SqlDbType.NVarChar, 40, "email"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@agent", System.Data.SqlDbType.NVarChar, 40, "agent"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@comment", System.Data.SqlDbType.NVarChar, 60, "comment"))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_bidderid", System.Data.SqlDbType.NVarChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "bidderid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address1", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address1", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address2", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address2", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_agent", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "agent", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_city", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "city", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_comment", System.Data.SqlDbType.NVarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "comment", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_country", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "country", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_email", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "email", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_fanname", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "fanname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_firstname", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "firstname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_lastname", System.Data.SqlDbType.NVarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "lastname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_phone", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "phone", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_state", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "state", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateBidderInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_zip", System.Data.SqlDbType.NVarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "zip", System.Data.DataRowVersion.Original, Nothing))
		'	
		'daBidderPieceCnt
		'	
		Me.daBidderPieceCnt.SelectCommand = Me.SqlSelectBidderPieceCnt
		Me.daBidderPieceCnt.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BidderPieceCnt", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("piececnt", "piececnt")})})
		'	
		'SqlSelectBidderPieceCnt
		'	
		Me.SqlSelectBidderPieceCnt.CommandText = "SELECT COUNT(*) AS piececnt FROM dbo.pieces WHERE (buyerid = @bidderid)"
		Me.SqlSelectBidderPieceCnt.Connection = Me.cnArtshow
		Me.SqlSelectBidderPieceCnt.Parameters.Add(New System.Data.SqlClient.SqlParameter("@bidderid", System.Data.SqlDbType.NVarChar, 5, "buyerid"))
		'	
		'daArtistControl
		'	
		Me.daArtistControl.SelectCommand = Me.SqlSelectArtistControl
		Me.daArtistControl.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistControl", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("name", "name"), New System.Data.Common.DataColumnMapping("address1", "address1"), _
		New System.Data.Common.DataColumnMapping("address2", "address2"), New System.Data.Common.DataColumnMapping("address3", "address3"), New System.Data.Common.DataColumnMapping("country", "country"), New System.Data.Common.DataColumnMapping("phone", "phone"), _
		New System.Data.Common.DataColumnMapping("fax", "fax"), New System.Data.Common.DataColumnMapping("email", "email"), New System.Data.Common.DataColumnMapping("web", "web"), New System.Data.Common.DataColumnMapping("agent", "agent"), _
		New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("panels", "panels"), New System.Data.Common.DataColumnMapping("tables", "tables"), New System.Data.Common.DataColumnMapping("fees", "fees"), _
		New System.Data.Common.DataColumnMapping("retpostage", "retpostage"), New System.Data.Common.DataColumnMapping("award", "award"), New System.Data.Common.DataColumnMapping("paid", "paid"), New System.Data.Common.DataColumnMapping("totsold", "totsold"), _
		New System.Data.Common.DataColumnMapping("totprints", "totprints"), New System.Data.Common.DataColumnMapping("commission", "commission"), New System.Data.Common.DataColumnMapping("total", "total")})})
		'	
		'SqlSelectArtistControl
		'	
		Me.SqlSelectArtistControl.CommandText = "dbo.[sp_artist_control]"
		Me.SqlSelectArtistControl.CommandType = Global.System.Data.CommandType.StoredProcedure
		Me.SqlSelectArtistControl.Connection = Me.cnArtshow
		Me.SqlSelectArtistControl.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlSelectArtistControl.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.NVarChar, 20))
		Me.SqlSelectArtistControl.Parameters.Add(New System.Data.SqlClient.SqlParameter("@commission", System.Data.SqlDbType.Decimal, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlSelectArtistControl.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pscommission", System.Data.SqlDbType.Decimal, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		'	
		'dsReportData
		'	
		Me.dsReportData.DataSetName = "dsReportData"
		Me.dsReportData.Locale = New System.Globalization.CultureInfo("en-US")
		'	
		'daArtistControlDetail
		'	
		Me.daArtistControlDetail.SelectCommand = Me.SqlSelectArtistControlDetail
		Me.daArtistControlDetail.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistControlDetail", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("pieceno", "pieceno"), _
		New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("reproduction", "reproduction"), New System.Data.Common.DataColumnMapping("printno", "printno"), _
		New System.Data.Common.DataColumnMapping("printrun", "printrun"), New System.Data.Common.DataColumnMapping("minbid", "minbid"), New System.Data.Common.DataColumnMapping("quicksale", "quicksale"), New System.Data.Common.DataColumnMapping("afterauction", "afterauction"), _
		New System.Data.Common.DataColumnMapping("sold", "sold"), New System.Data.Common.DataColumnMapping("buyerid", "buyerid"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("minafterauction", "minafterauction"), _
		New System.Data.Common.DataColumnMapping("auctionseq", "auctionseq")})})
		'	
		'SqlSelectArtistControlDetail
		'	
		Me.SqlSelectArtistControlDetail.CommandText = "SELECT p.artistid, p.pieceno, p.description, p.medium, p.reproduction, p.printno," & _
			" p.printrun, p.minbid, p.quicksale, p.afterauction, p.sold, p.buyerid, s.pstaten" & _
			"ame AS state, p.minafterauction, p.auctionseq FROM dbo.pieces p INNER JOIN dbo.pi" & _
			"ecestates s ON p.state = s.pstateid WHERE (p.artistid LIKE @artistid)"
		Me.SqlSelectArtistControlDetail.Connection = Me.cnArtshow
		Me.SqlSelectArtistControlDetail.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.NVarChar, 4, "artistid"))
		'	
		'daArtshowStats
		'	
		Me.daArtshowStats.SelectCommand = Me.SqlSelectArtshowStats
		Me.daArtshowStats.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtshowStats", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("numartists", "numartists"), New System.Data.Common.DataColumnMapping("numpanels", "numpanels"), _
		New System.Data.Common.DataColumnMapping("numtables", "numtables"), New System.Data.Common.DataColumnMapping("nummailin", "nummailin"), New System.Data.Common.DataColumnMapping("numpower", "numpower"), New System.Data.Common.DataColumnMapping("numlights", "numlights"), _
		New System.Data.Common.DataColumnMapping("numdwide", "numdwide"), New System.Data.Common.DataColumnMapping("numprintshop", "numprintshop"), New System.Data.Common.DataColumnMapping("numprints", "numprints"), New System.Data.Common.DataColumnMapping("numalley", "numalley"), _
		New System.Data.Common.DataColumnMapping("numbidders", "numbidders"), New System.Data.Common.DataColumnMapping("numbuyers", "numbuyers"), New System.Data.Common.DataColumnMapping("numcollected", "numcollected"), New System.Data.Common.DataColumnMapping("numuncollected", "numuncollected"), _
		New System.Data.Common.DataColumnMapping("numpieces", "numpieces"), New System.Data.Common.DataColumnMapping("numdisplayed", "numdisplayed"), New System.Data.Common.DataColumnMapping("numnfs", "numnfs"), New System.Data.Common.DataColumnMapping("numbroken", "numbroken"), _
		New System.Data.Common.DataColumnMapping("nummissing", "nummissing"), New System.Data.Common.DataColumnMapping("numwithdrawn", "numwithdrawn"), New System.Data.Common.DataColumnMapping("numereturned", "numereturned"), New System.Data.Common.DataColumnMapping("numquicksale", "numquicksale"), _
		New System.Data.Common.DataColumnMapping("numsold", "numsold"), New System.Data.Common.DataColumnMapping("numpaid", "numpaid"), New System.Data.Common.DataColumnMapping("numauction", "numauction"), New System.Data.Common.DataColumnMapping("numpsartists", "numpsartists"), _
		New System.Data.Common.DataColumnMapping("numpsprints", "numpsprints"), New System.Data.Common.DataColumnMapping("numpsdistinct", "numpsdistinct"), New System.Data.Common.DataColumnMapping("numpssold", "numpssold"), New System.Data.Common.DataColumnMapping("amtapayments", "amtapayments"), _
		New System.Data.Common.DataColumnMapping("amtafees", "amtafees"), New System.Data.Common.DataColumnMapping("amtretpostage", "amtretpostage"), New System.Data.Common.DataColumnMapping("amtawards", "amtawards"), New System.Data.Common.DataColumnMapping("amtsales", "amtsales"), _
		New System.Data.Common.DataColumnMapping("amtauction", "amtauction"), New System.Data.Common.DataColumnMapping("amtquicksale", "amtquicksale"), New System.Data.Common.DataColumnMapping("amttaxcoll", "amttaxcoll"), New System.Data.Common.DataColumnMapping("amtcommission", "amtcommission"), _
		New System.Data.Common.DataColumnMapping("amtbpayments", "amtbpayments"), New System.Data.Common.DataColumnMapping("amtbcash", "amtbcash"), New System.Data.Common.DataColumnMapping("amtbcheck", "amtbcheck"), New System.Data.Common.DataColumnMapping("amtbccard", "amtbccard"), _
		New System.Data.Common.DataColumnMapping("amtpssales", "amtpssales"), New System.Data.Common.DataColumnMapping("amtpstaxcoll", "amtpstaxcoll"), New System.Data.Common.DataColumnMapping("amtpscommission", "amtpscommission")})})
		'	
		'SqlSelectArtshowStats
		'	
		Me.SqlSelectArtshowStats.CommandText = "dbo.[sp_artshow_stats]"
		Me.SqlSelectArtshowStats.CommandType = Global.System.Data.CommandType.StoredProcedure
		Me.SqlSelectArtshowStats.Connection = Me.cnArtshow
		Me.SqlSelectArtshowStats.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlSelectArtshowStats.Parameters.Add(New System.Data.SqlClient.SqlParameter("@taxrate", System.Data.SqlDbType.Decimal, 4))
		Me.SqlSelectArtshowStats.Parameters.Add(New System.Data.SqlClient.SqlParameter("@commission", System.Data.SqlDbType.Decimal, 4))
		Me.SqlSelectArtshowStats.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pscommission", System.Data.SqlDbType.Decimal, 4))
		'	
		'daArtistGrid
		'	
		Me.daArtistGrid.SelectCommand = Me.SqlSelectArtistGrid
		Me.daArtistGrid.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistGrid", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), _
		New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("panels", "panels"), New System.Data.Common.DataColumnMapping("tables", "tables"), New System.Data.Common.DataColumnMapping("fees", "fees"), _
		New System.Data.Common.DataColumnMapping("mailin", "mailin"), New System.Data.Common.DataColumnMapping("retpostage", "retpostage"), New System.Data.Common.DataColumnMapping("award", "award"), New System.Data.Common.DataColumnMapping("wantpower", "wantpower"), _
		New System.Data.Common.DataColumnMapping("wantlights", "wantlights"), New System.Data.Common.DataColumnMapping("wantdoublewide", "wantdoublewide"), New System.Data.Common.DataColumnMapping("printshop", "printshop"), New System.Data.Common.DataColumnMapping("location", "location"), _
		New System.Data.Common.DataColumnMapping("comment", "comment")})})
		Me.daArtistGrid.UpdateCommand = Me.SqlUpdateArtistGrid
		'	
		'SqlSelectArtistGrid
		'	
		Me.SqlSelectArtistGrid.CommandText = "SELECT a.artistid, i.lastname, i.firstname, a.panels, a.tables, a.prints, a.alley" & _
			", a.fees, a.feeadjust, a.mailin, a.retpostage, a.award, a.wantpower, a.wantlights" & _
			", a.wantdoublewide, a.printshop, a.location, a.comment FROM dbo.artinfo i INNER " & _
			"JOIN dbo.artists a ON i.ainfoid = a.ainfoid"
		Me.SqlSelectArtistGrid.Connection = Me.cnArtshow
		'	
		'SqlUpdateArtistGrid
		'	
		Me.SqlUpdateArtistGrid.CommandText = "UPDATE dbo.artists SET panels = @panels, tables = @tables, prints = @prints, alle" & _
			"y = @alley, fees = @fees, feeadjust = @feeadjust, retpostage = @retpostage, award" & _
			" = @award, mailin = @mailin, wantpower = @wantpower, wantlights = @wantlights, w" & _
			"antdoublewide = @wantdoublewide, printshop = @printshop, location = @location, co" & _
			"mment = @comment WHERE (artistid = @Original_artistid)"
		Me.SqlUpdateArtistGrid.Connection = Me.cnArtshow
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@panels", System.Data.SqlDbType.Int, 4, "panels"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tables", System.Data.SqlDbType.Int, 4, "tables"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@prints", System.Data.SqlDbType.Int, 4, "prints"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alley", System.Data.SqlDbType.Int, 4, "alley"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fees", System.Data.SqlDbType.Money, 8, "fees"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@feeadjust", System.Data.SqlDbType.Money, 8, "feeadjust"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@retpostage", System.Data.SqlDbType.Money, 8, "retpostage"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@award", System.Data.SqlDbType.Money, 8, "award"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mailin", System.Data.SqlDbType.[Bit], 1, "mailin"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantpower", System.Data.SqlDbType.[Bit], 1, "wantpower"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantlights", System.Data.SqlDbType.[Bit], 1, "wantlights"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantdoublewide", System.Data.SqlDbType.[Bit], 1, "wantdoublewide"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printshop", System.Data.SqlDbType.[Bit], 1, "printshop"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@location", System.Data.SqlDbType.NVarChar, 40, "location"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@comment", System.Data.SqlDbType.NVarChar, 60, "comment"))
		Me.SqlUpdateArtistGrid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.NVarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
		'	
		'daConfiguration
		'	
		Me.daConfiguration.SelectCommand = Me.SqlSelectConfiguration
		Me.daConfiguration.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtshowConfig", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("configid", "configid"), New System.Data.Common.DataColumnMapping("lock_key", "lock_key"), New System.Data.Common.DataColumnMapping("conname", "conname"), New System.Data.Common.DataColumnMapping("numbids", "numbids"), _
		New System.Data.Common.DataColumnMapping("numprtcontrol", "numprtcontrol"), New System.Data.Common.DataColumnMapping("numprtreceipt", "numprtreceipt"), New System.Data.Common.DataColumnMapping("panelfee", "panelfee"), New System.Data.Common.DataColumnMapping("tablefee", "tablefee"), _
		New System.Data.Common.DataColumnMapping("mailinfee", "mailinfee"), New System.Data.Common.DataColumnMapping("printfee", "printfee"), New System.Data.Common.DataColumnMapping("alleyfee", "alleyfee"), New System.Data.Common.DataColumnMapping("taxrate", "taxrate"), _
		New System.Data.Common.DataColumnMapping("commission", "commission"), New System.Data.Common.DataColumnMapping("pscommission", "pscommission"), New System.Data.Common.DataColumnMapping("showmedium", "showmedium"), New System.Data.Common.DataColumnMapping("showprtinfo", "showprtinfo"), _
		New System.Data.Common.DataColumnMapping("showquicksale", "showquicksale"), New System.Data.Common.DataColumnMapping("showafterauction", "showafterauction"), New System.Data.Common.DataColumnMapping("showprintshop", "showprintshop"), New System.Data.Common.DataColumnMapping("showartistalley", "showartistalley"), _
		New System.Data.Common.DataColumnMapping("allowdelartist", "allowdelartist"), New System.Data.Common.DataColumnMapping("allowdelpayment", "allowdelpayment"), New System.Data.Common.DataColumnMapping("allowdelpiece", "allowdelpiece")})})
		Me.daConfiguration.UpdateCommand = Me.SqlUpdateConfiguration
		'	
		'SqlSelectConfiguration
		'	
		Me.SqlSelectConfiguration.CommandText = "SELECT configid, lock_key, conname, numbids, numprtcontrol, numprtreceipt, panelfe" & _
			"e, tablefee, mailinfee, printfee, alleyfee, taxrate, commission, pscommission, sh" & _
			"owmedium, showprtinfo, showquicksale, showafterauction, showprintshop, showartis" & _
			"talley, allowdelartist, allowdelpayment, allowdelpiece FROM dbo.artshow_config W" & _
			"HERE (configid = 1)"
		Me.SqlSelectConfiguration.Connection = Me.cnArtshow
		'	
		'SqlUpdateConfiguration
		'	
		Me.SqlUpdateConfiguration.CommandText = "UPDATE dbo.artshow_config SET lock_key = @lock_key, conname = @conname, numbids = " & _
			"@numbids, numprtcontrol = @numprtcontrol, numprtreceipt = @numprtreceipt, panelfe" & _
			"e = @panelfee, tablefee = @tablefee, mailinfee = @mailinfee, printfee = @printfe" & _
			"e, alleyfee = @alleyfee, taxrate = @taxrate, commission = @commission, pscommissi" & _
			"on = @pscommission, showmedium = @showmedium, showprtinfo = @showprtinfo, showqui" & _
			"cksale = @showquicksale, showafterauction = @showafterauction, showprintshop = @s" & _
			"howprintshop, showartistalley = @showartistalley, allowdelartist = @allowdelartis" & _
			"t, allowdelpayment = @allowdelpayment, allowdelpiece = @allowdelpiece WHERE (confi" & _
			"gid = @Original_configid)"
		Me.SqlUpdateConfiguration.Connection = Me.cnArtshow
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@lock_key", System.Data.SqlDbType.NVarChar, 20, "lock_key"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@conname", System.Data.SqlDbType.NVarChar, 40, "conname"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@numbids", System.Data.SqlDbType.Int, 4, "numbids"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@numprtcontrol", System.Data.SqlDbType.Int, 4, "numprtcontrol"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@numprtreceipt", System.Data.SqlDbType.Int, 4, "numprtreceipt"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@panelfee", System.Data.SqlDbType.Money, 8, "panelfee"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tablefee", System.Data.SqlDbType.Money, 8, "tablefee"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mailinfee", System.Data.SqlDbType.Money, 8, "mailinfee"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printfee", System.Data.SqlDbType.Money, 8, "printfee"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alleyfee", System.Data.SqlDbType.Money, 8, "alleyfee"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@taxrate", System.Data.SqlDbType.Decimal, 4, "taxrate"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@commission", System.Data.SqlDbType.Decimal, 4, "commission"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pscommission", System.Data.SqlDbType.Decimal, 4, "pscommission"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@showmedium", System.Data.SqlDbType.[Bit], 1, "showmedium"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@showprtinfo", System.Data.SqlDbType.[Bit], 1, "showprtinfo"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@showquicksale", System.Data.SqlDbType.[Bit], 1, "showquicksale"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@showafterauction", System.Data.SqlDbType.[Bit], 1, "showafterauction"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@showprintshop", System.Data.SqlDbType.[Bit], 1, "showprintshop"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@showartistalley", System.Data.SqlDbType.[Bit], 1, "showartistalley"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@allowdelartist", System.Data.SqlDbType.[Bit], 1, "allowdelartist"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@allowdelpayment", System.Data.SqlDbType.[Bit], 1, "allowdelpayment"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@allowdelpiece", System.Data.SqlDbType.[Bit], 1, "allowdelpiece"))
		Me.SqlUpdateConfiguration.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_configid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "configid", System.Data.DataRowVersion.Original, Nothing))
		'	
		'daArtistNamesInShow
		'	
		Me.daArtistNamesInShow.SelectCommand = Me.SqlSelectArtistNamesInShow
		Me.daArtistNamesInShow.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistNames", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ainfoid", "ainfoid"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("firstname", "firstname")})})
		'	
		'SqlSelectArtistNamesInShow
		'	
		Me.SqlSelectArtistNamesInShow.CommandText = "SELECT i.ainfoid, i.lastname, i.firstname FROM dbo.artinfo i INNER JOIN dbo.artist" & _
			"s a ON i.ainfoid = a.ainfoid"
		Me.SqlSelectArtistNamesInShow.Connection = Me.cnArtshow
		'	
		'daBidSheets
		'	
		Me.daBidSheets.SelectCommand = Me.SqlSelectBidSheets
		Me.daBidSheets.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BidSheets", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("artistid", "artistid"), _
		New System.Data.Common.DataColumnMapping("pieceno", "pieceno"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("printno", "printno"), _
		New System.Data.Common.DataColumnMapping("printrun", "printrun"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("minbid", "minbid"), New System.Data.Common.DataColumnMapping("quicksale", "quicksale"), _
		New System.Data.Common.DataColumnMapping("afterauction", "afterauction"), New System.Data.Common.DataColumnMapping("minafterauction", "minafterauction")})})
		'	
		'SqlSelectBidSheets
		'	
		Me.SqlSelectBidSheets.CommandText = "SELECT i.firstname, i.lastname, a.artistid, p.pieceno, p.description, p.medium, p" & _
			".printno, p.printrun, p.state, p.minbid, p.quicksale, p.afterauction, p.minafter" & _
			"auction FROM dbo.artinfo i INNER JOIN dbo.artists a ON i.ainfoid = a.ainfoid INNE" & _
			"R JOIN dbo.pieces p ON a.artistid = p.artistid WHERE (a.artisti" & _
			"d LIKE @artistid)"
		Me.SqlSelectBidSheets.Connection = Me.cnArtshow
		Me.SqlSelectBidSheets.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.NVarChar, 4, "artistid"))
		'	
		'daBidderReceipt
		'	
		Me.daBidderReceipt.SelectCommand = Me.SqlSelectBidderReceipt
		Me.daBidderReceipt.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BidderReceipt", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("bidderid", "bidderid"), New System.Data.Common.DataColumnMapping("name", "name"), New System.Data.Common.DataColumnMapping("address1", "address1"), _
		New System.Data.Common.DataColumnMapping("address2", "address2"), New System.Data.Common.DataColumnMapping("address3", "address3"), New System.Data.Common.DataColumnMapping("country", "country"), New System.Data.Common.DataColumnMapping("phone", "phone"), _
		New System.Data.Common.DataColumnMapping("email", "email"), New System.Data.Common.DataColumnMapping("agent", "agent"), New System.Data.Common.DataColumnMapping("totsold", "totsold"), New System.Data.Common.DataColumnMapping("tottax", "tottax"), _
		New System.Data.Common.DataColumnMapping("prevpaid", "prevpaid"), New System.Data.Common.DataColumnMapping("amtdue", "amtdue"), New System.Data.Common.DataColumnMapping("piececnt", "piececnt"), New System.Data.Common.DataColumnMapping("pickedup", "pickedup")})})
		'	
		'SqlSelectBidderReceipt
		'	
		Me.SqlSelectBidderReceipt.CommandText = "dbo.[sp_bidder_receipt]"
		Me.SqlSelectBidderReceipt.CommandType = Global.System.Data.CommandType.StoredProcedure
		Me.SqlSelectBidderReceipt.Connection = Me.cnArtshow
		Me.SqlSelectBidderReceipt.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlSelectBidderReceipt.Parameters.Add(New System.Data.SqlClient.SqlParameter("@taxrate", System.Data.SqlDbType.Decimal, 4))
		Me.SqlSelectBidderReceipt.Parameters.Add(New System.Data.SqlClient.SqlParameter("@bidderid", System.Data.SqlDbType.NVarChar, 20))
		'	
		'daBidderReceiptDetail
		'	
		Me.daBidderReceiptDetail.SelectCommand = Me.SqlSelectBidderReceiptDetails
		Me.daBidderReceiptDetail.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "BidderReceiptDetail", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("pieceno", "pieceno"), _
		New System.Data.Common.DataColumnMapping("aname", "aname"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("sold", "sold"), _
		New System.Data.Common.DataColumnMapping("bidderid", "bidderid")})})
		'	
		'SqlSelectBidderReceiptDetails
		'	
		Me.SqlSelectBidderReceiptDetails.CommandText = "SELECT a.artistid, p.pieceno, ISNULL(RTRIM(i.firstname) + ' ', '') + ISNULL(RTRIM(" & _
			"i.lastname), '') AS aname, p.description, s.pstatename AS state, p.sold, p.buyeri" & _
			"d AS bidderid FROM dbo.pieces p INNER JOIN dbo.artists a ON p.artistid = a.artist" & _
			"id INNER JOIN dbo.artinfo i ON a.ainfoid = i.ainfoid INNER JOIN dbo.piecestates s" & _
			" ON p.state = s.pstateid WHERE (p.buyerid LIKE @bidderid)"
		Me.SqlSelectBidderReceiptDetails.Connection = Me.cnArtshow
		Me.SqlSelectBidderReceiptDetails.Parameters.Add(New System.Data.SqlClient.SqlParameter("@bidderid", System.Data.SqlDbType.NVarChar, 5, "bidderid"))
		'	
		'daAuctionList
		'	
		Me.daAuctionList.SelectCommand = Me.SqlSelectAuctionList
		Me.daAuctionList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "AuctionList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("auctionseq", "auctionseq"), New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("pieceno", "pieceno"), New System.Data.Common.DataColumnMapping("aname", "aname"), _
		New System.Data.Common.DataColumnMapping("description", "description")})})
		'	
		'SqlSelectAuctionList
		'	
		Me.SqlSelectAuctionList.CommandText = "SELECT p.auctionseq, a.artistid, p.pieceno, ISNULL(i.firstname + ' ', '') + ISNUL" & _
			"L(i.lastname, '') AS aname, p.description FROM dbo.pieces p INNER JOIN dbo.artist" & _
			"s a ON p.artistid = a.artistid INNER JOIN dbo.artinfo i ON a.ainfoid = i.ainfoid " & _
			"WHERE (p.auctionseq IS NOT NULL) ORDER BY p.auctionseq"
		Me.SqlSelectAuctionList.Connection = Me.cnArtshow
		'	
		'daPrintshopArtists
		'	
		Me.daPrintshopArtists.SelectCommand = Me.SqlSelectPrintshopArtists
		Me.daPrintshopArtists.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "PrintshopArtists", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname")})})
		'	
		'SqlSelectPrintshopArtists
		'	
		Me.SqlSelectPrintshopArtists.CommandText = "SELECT a.artistid, i.firstname, i.lastname FROM dbo.artinfo i INNER JOIN dbo.artis" & _
			"ts a ON i.ainfoid = a.ainfoid WHERE (a.printshop = 1)"
		Me.SqlSelectPrintshopArtists.Connection = Me.cnArtshow
		'	
		'daArtistPrints
		'	
		Me.daArtistPrints.DeleteCommand = Me.SqlDeleteArtistPrints
		Me.daArtistPrints.InsertCommand = Me.SqlInsertArtistPrints
		Me.daArtistPrints.SelectCommand = Me.SqlSelectArtistPrints
	End Sub
End Class
