Option Strict Off
Option Explicit On
Partial Friend Class frmArtshow
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart7()
		Me.daArtistNames.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistNames", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ainfoid", "ainfoid"), New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("lastname", "lastname")})})
		'
		'SqlSelectArtistNames
		'
		Me.SqlSelectArtistNames.CommandText = "SELECT ainfoid, firstname, lastname FROM dbo.artinfo"
		Me.SqlSelectArtistNames.Connection = Me.cnArtshow
		'
		'daArtistInfo
		'
		Me.daArtistInfo.DeleteCommand = Me.SqlDeleteArtistInfo
		Me.daArtistInfo.InsertCommand = Me.SqlInsertArtistInfo
		Me.daArtistInfo.SelectCommand = Me.SqlSelectArtistInfo
		Me.daArtistInfo.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistInfo", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ainfoid", "ainfoid"), New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("businessname", "businessname"), New System.Data.Common.DataColumnMapping("address1", "address1"), New System.Data.Common.DataColumnMapping("address2", "address2"), New System.Data.Common.DataColumnMapping("city", "city"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("zip", "zip"), New System.Data.Common.DataColumnMapping("country", "country"), New System.Data.Common.DataColumnMapping("phone", "phone"), New System.Data.Common.DataColumnMapping("fax", "fax"), New System.Data.Common.DataColumnMapping("email", "email"), New System.Data.Common.DataColumnMapping("web", "web"), New System.Data.Common.DataColumnMapping("agent", "agent"), New System.Data.Common.DataColumnMapping("comment", "comment"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("releaseaddr", "releaseaddr"), New System.Data.Common.DataColumnMapping("releaseinet", "releaseinet")})})
		Me.daArtistInfo.UpdateCommand = Me.SqlUpdateArtistInfo
		'
		'SqlDeleteArtistInfo
		'
		Me.SqlDeleteArtistInfo.CommandText = "DELETE FROM dbo.artinfo WHERE (ainfoid = @Original_ainfoid) AND (address1 = @Ori" & _
			"ginal_address1 OR @Original_address1 IS NULL AND address1 IS NULL) AND (address2" & _
			" = @Original_address2 OR @Original_address2 IS NULL AND address2 IS NULL) AND (" & _
			"agent = @Original_agent OR @Original_agent IS NULL AND agent IS NULL) AND (busin" & _
			"essname = @Original_businessname OR @Original_businessname IS NULL AND businessn" & _
			"ame IS NULL) AND (city = @Original_city OR @Original_city IS NULL AND city IS NU" & _
			"LL) AND (comment = @Original_comment OR @Original_comment IS NULL AND comment IS" & _
			" NULL) AND (country = @Original_country OR @Original_country IS NULL AND country" & _
			" IS NULL) AND (email = @Original_email OR @Original_email IS NULL AND email IS N" & _
			"ULL) AND (fax = @Original_fax OR @Original_fax IS NULL AND fax IS NULL) AND (fir" & _
			"stname = @Original_firstname OR @Original_firstname IS NULL AND firstname IS NULL" & _
			") AND (lastname = @Original_lastname OR @Original_lastname IS NULL AND lastname " & _
			"IS NULL) AND (phone = @Original_phone OR @Original_phone IS NULL AND phone IS NU" & _
			"LL) AND (releaseaddr = @Original_releaseaddr) AND (releaseinet = @Original_relea" & _
			"seinet) AND (state = @Original_state OR @Original_state IS NULL AND state IS NUL" & _
			"L) AND (type = @Original_type) AND (web = @Original_web OR @Original_web IS NULL" & _
			" AND web IS NULL) AND (zip = @Original_zip OR @Original_zip IS NULL AND zip IS N" & _
			"ULL)"
		Me.SqlDeleteArtistInfo.Connection = Me.cnArtshow
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ainfoid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ainfoid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address1", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address1", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address2", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address2", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_agent", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "agent", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_businessname", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "businessname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_city", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "city", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_comment", System.Data.SqlDbType.VarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "comment", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_country", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "country", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_email", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "email", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_fax", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "fax", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_firstname", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "firstname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_lastname", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "lastname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_phone", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "phone", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_releaseaddr", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "releaseaddr", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_releaseinet", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "releaseinet", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_state", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "state", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_type", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "type", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_web", System.Data.SqlDbType.VarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "web", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_zip", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "zip", System.Data.DataRowVersion.Original, Nothing))
		'
		'SqlInsertArtistInfo
		'
		Me.SqlInsertArtistInfo.CommandText = "INSERT INTO dbo.artinfo(lastname, firstname, businessname, address1, address2, ci" & _
			"ty, state, zip, country, phone, fax, email, web, agent, comment, type, releasead" & _
			"dr, releaseinet) VALUES (@lastname, @firstname, @businessname, @address1, @addr" & _
			"ess2, @city, @state, @zip, @country, @phone, @fax, @email, @web, @agent, @commen" & _
			"t, @type, @releaseaddr, @releaseinet)"
		Me.SqlInsertArtistInfo.Connection = Me.cnArtshow
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@lastname", System.Data.SqlDbType.VarChar, 40, "lastname"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@firstname", System.Data.SqlDbType.VarChar, 40, "firstname"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@businessname", System.Data.SqlDbType.VarChar, 40, "businessname"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address1", System.Data.SqlDbType.VarChar, 50, "address1"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address2", System.Data.SqlDbType.VarChar, 50, "address2"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city", System.Data.SqlDbType.VarChar, 30, "city"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.VarChar, 20, "state"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip", System.Data.SqlDbType.VarChar, 10, "zip"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@country", System.Data.SqlDbType.VarChar, 20, "country"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone", System.Data.SqlDbType.VarChar, 20, "phone"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fax", System.Data.SqlDbType.VarChar, 20, "fax"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email", System.Data.SqlDbType.VarChar, 40, "email"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@web", System.Data.SqlDbType.VarChar, 60, "web"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@agent", System.Data.SqlDbType.VarChar, 40, "agent"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@comment", System.Data.SqlDbType.VarChar, 60, "comment"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 1, "type"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@releaseaddr", System.Data.SqlDbType.Bit, 1, "releaseaddr"))
		Me.SqlInsertArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@releaseinet", System.Data.SqlDbType.Bit, 1, "releaseinet"))
		'
		'SqlSelectArtistInfo
		'
		Me.SqlSelectArtistInfo.CommandText = "SELECT ainfoid, lastname, firstname, businessname, address1, address2, city, sta" & _
			"te, zip, country, phone, fax, email, web, agent, comment, type, releaseaddr, rel" & _
			"easeinet FROM dbo.artinfo WHERE (ainfoid = @ainfoid)"
		Me.SqlSelectArtistInfo.Connection = Me.cnArtshow
		Me.SqlSelectArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ainfoid", System.Data.SqlDbType.Int, 4, "ainfoid"))
		'
		'SqlUpdateArtistInfo
		'
		Me.SqlUpdateArtistInfo.CommandText = "UPDATE dbo.artinfo SET lastname = @lastname, firstname = @firstname, businessname" & _
			" = @businessname, address1 = @address1, address2 = @address2, city = @city, stat" & _
			"e = @state, zip = @zip, country = @country, phone = @phone, fax = @fax, email = " & _
			"@email, web = @web, agent = @agent, comment = @comment, type = @type, releaseadd" & _
			"r = @releaseaddr, releaseinet = @releaseinet WHERE (ainfoid = @Original_ainfoid)" & _
			" AND (address1 = @Original_address1 OR @Original_address1 IS NULL AND address1 I" & _
			"S NULL) AND (address2 = @Original_address2 OR @Original_address2 IS NULL AND ad" & _
			"dress2 IS NULL) AND (agent = @Original_agent OR @Original_agent IS NULL AND agen" & _
			"t IS NULL) AND (businessname = @Original_businessname OR @Original_businessname " & _
			"IS NULL AND businessname IS NULL) AND (city = @Original_city OR @Original_city I" & _
			"S NULL AND city IS NULL) AND (comment = @Original_comment OR @Original_comment I" & _
			"S NULL AND comment IS NULL) AND (country = @Original_country OR @Original_countr" & _
			"y IS NULL AND country IS NULL) AND (email = @Original_email OR @Original_email I" & _
			"S NULL AND email IS NULL) AND (fax = @Original_fax OR @Original_fax IS NULL AND " & _
			"fax IS NULL) AND (firstname = @Original_firstname OR @Original_firstname IS NULL" & _
			" AND firstname IS NULL) AND (lastname = @Original_lastname OR @Original_lastnam" & _
			"e IS NULL AND lastname IS NULL) AND (phone = @Original_phone OR @Original_phone" & _
			" IS NULL AND phone IS NULL) AND (releaseaddr = @Original_releaseaddr) AND (relea" & _
			"seinet = @Original_releaseinet) AND (state = @Original_state OR @Original_state " & _
			"IS NULL AND state IS NULL) AND (type = @Original_type) AND (web = @Original_web " & _
			"OR @Original_web IS NULL AND web IS NULL) AND (zip = @Original_zip OR @Original_" & _
			"zip IS NULL AND zip IS NULL)"
		Me.SqlUpdateArtistInfo.Connection = Me.cnArtshow
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@lastname", System.Data.SqlDbType.VarChar, 40, "lastname"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@firstname", System.Data.SqlDbType.VarChar, 40, "firstname"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@businessname", System.Data.SqlDbType.VarChar, 40, "businessname"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address1", System.Data.SqlDbType.VarChar, 50, "address1"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address2", System.Data.SqlDbType.VarChar, 50, "address2"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city", System.Data.SqlDbType.VarChar, 30, "city"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.VarChar, 20, "state"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip", System.Data.SqlDbType.VarChar, 10, "zip"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@country", System.Data.SqlDbType.VarChar, 20, "country"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone", System.Data.SqlDbType.VarChar, 20, "phone"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fax", System.Data.SqlDbType.VarChar, 20, "fax"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email", System.Data.SqlDbType.VarChar, 40, "email"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@web", System.Data.SqlDbType.VarChar, 60, "web"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@agent", System.Data.SqlDbType.VarChar, 40, "agent"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@comment", System.Data.SqlDbType.VarChar, 60, "comment"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 1, "type"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@releaseaddr", System.Data.SqlDbType.Bit, 1, "releaseaddr"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@releaseinet", System.Data.SqlDbType.Bit, 1, "releaseinet"))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ainfoid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ainfoid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address1", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address1", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_address2", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "address2", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_agent", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "agent", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_businessname", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "businessname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_city", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "city", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_comment", System.Data.SqlDbType.VarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "comment", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_country", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "country", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_email", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "email", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_fax", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "fax", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_firstname", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "firstname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_lastname", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "lastname", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_phone", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "phone", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_releaseaddr", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "releaseaddr", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_releaseinet", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "releaseinet", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_state", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "state", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_type", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "type", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_web", System.Data.SqlDbType.VarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "web", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_zip", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "zip", System.Data.DataRowVersion.Original, Nothing))
		'
		'daArtistShowInfo
		'
		Me.daArtistShowInfo.DeleteCommand = Me.SqlDeleteArtistShowInfo
		Me.daArtistShowInfo.InsertCommand = Me.SqlInsertArtistShowInfo
		Me.daArtistShowInfo.SelectCommand = Me.SqlSelectArtistShowInfo
		Me.daArtistShowInfo.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistShowInfo", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("ainfoid", "ainfoid"), New System.Data.Common.DataColumnMapping("panels", "panels"), New System.Data.Common.DataColumnMapping("tables", "tables"), New System.Data.Common.DataColumnMapping("prints", "prints"), New System.Data.Common.DataColumnMapping("alley", "alley"), New System.Data.Common.DataColumnMapping("fees", "fees"), New System.Data.Common.DataColumnMapping("retpostage", "retpostage"), New System.Data.Common.DataColumnMapping("award", "award"), New System.Data.Common.DataColumnMapping("mailin", "mailin"), New System.Data.Common.DataColumnMapping("wantpower", "wantpower"), New System.Data.Common.DataColumnMapping("wantlights", "wantlights"), New System.Data.Common.DataColumnMapping("wantdoublewide", "wantdoublewide"), New System.Data.Common.DataColumnMapping("printshop", "printshop"), New System.Data.Common.DataColumnMapping("location", "location"), New System.Data.Common.DataColumnMapping("comment", "comment")})})
		Me.daArtistShowInfo.UpdateCommand = Me.SqlUpdateArtistShowInfo
		'
		'SqlDeleteArtistShowInfo
		'
		Me.SqlDeleteArtistShowInfo.CommandText = "DELETE FROM dbo.artists WHERE (artistid = @Original_artistid) AND (ainfoid = @Ori" & _
			"ginal_ainfoid) AND (alley = @Original_alley) AND (award = @Original_award OR @Or" & _
			"iginal_award IS NULL AND award IS NULL) AND (comment = @Original_comment OR @Ori" & _
			"ginal_comment IS NULL AND comment IS NULL) AND (fees = @Original_fees) AND (loca" & _
			"tion = @Original_location OR @Original_location IS NULL AND location IS NULL) AN" & _
			"D (mailin = @Original_mailin) AND (panels = @Original_panels) AND (prints = @Ori" & _
			"ginal_prints) AND (printshop = @Original_printshop) AND (retpostage = @Original_" & _
			"retpostage OR @Original_retpostage IS NULL AND retpostage IS NULL) AND (tables =" & _
			" @Original_tables) AND (wantdoublewide = @Original_wantdoublewide) AND (wantlight" & _
			"s = @Original_wantlights) AND (wantpower = @Original_wantpower) AND (feeadjust =" & _
			" @Original_feeadjust OR @Original_feeadjust IS NULL AND feeadjust IS NULL) AND (s" & _
			"hipping = @Original_shipping OR @Original_shipping IS NULL AND shipping IS NULL)"
		Me.SqlDeleteArtistShowInfo.Connection = Me.cnArtshow
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ainfoid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ainfoid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_alley", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "alley", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_award", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "award", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_comment", System.Data.SqlDbType.VarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "comment", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_fees", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "fees", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_location", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "location", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_mailin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "mailin", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_panels", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "panels", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_prints", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "prints", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printshop", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printshop", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_retpostage", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "retpostage", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tables", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "tables", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_wantdoublewide", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wantdoublewide", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_wantlights", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wantlights", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_wantpower", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wantpower", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_feeadjust", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "feeadjust", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_shipping", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "shipping", System.Data.DataRowVersion.Original, Nothing))
		'
		'SqlInsertArtistShowInfo
		'
		Me.SqlInsertArtistShowInfo.CommandText = "INSERT INTO dbo.artists (artistid, ainfoid, panels, tables, prints, alley, fees, " & _
			"retpostage, award, mailin, wantpower, wantlights, wantdoublewide, printshop, loca" & _
			"tion, comment, feeadjust, shipping) VALUES (@artistid, @ainfoid, @panels, @table" & _
			"s, @prints, @alley, @fees, @retpostage, @award, @mailin, @wantpower, @wantlights" & _
			", @wantdoublewide, @printshop, @location, @comment, @feeadjust, @shipping)"
		Me.SqlInsertArtistShowInfo.Connection = Me.cnArtshow
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ainfoid", System.Data.SqlDbType.Int, 4, "ainfoid"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@panels", System.Data.SqlDbType.Int, 4, "panels"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tables", System.Data.SqlDbType.Int, 4, "tables"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@prints", System.Data.SqlDbType.Int, 4, "prints"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alley", System.Data.SqlDbType.Int, 4, "alley"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fees", System.Data.SqlDbType.Money, 8, "fees"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@retpostage", System.Data.SqlDbType.Money, 8, "retpostage"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@award", System.Data.SqlDbType.Money, 8, "award"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mailin", System.Data.SqlDbType.Bit, 1, "mailin"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantpower", System.Data.SqlDbType.Bit, 1, "wantpower"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantlights", System.Data.SqlDbType.Bit, 1, "wantlights"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantdoublewide", System.Data.SqlDbType.Bit, 1, "wantdoublewide"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printshop", System.Data.SqlDbType.Bit, 1, "printshop"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@location", System.Data.SqlDbType.VarChar, 40, "location"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@comment", System.Data.SqlDbType.VarChar, 60, "comment"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@feeadjust", System.Data.SqlDbType.Money, 8, "feeadjust"))
		Me.SqlInsertArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@shipping", System.Data.SqlDbType.VarChar, 30, "shipping"))
		'
		'SqlSelectArtistShowInfo
		'
		Me.SqlSelectArtistShowInfo.CommandText = "SELECT artistid, ainfoid, panels, tables, prints, alley, fees, retpostage, award" & _
			", mailin, wantpower, wantlights, wantdoublewide, printshop, location, comment, f" & _
			"eeadjust,shipping FROM dbo.artists WHERE (ainfoid = @ainfoid)"
		Me.SqlSelectArtistShowInfo.Connection = Me.cnArtshow
		Me.SqlSelectArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ainfoid", System.Data.SqlDbType.Int, 4, "ainfoid"))
		'
		'SqlUpdateArtistShowInfo
		'
		Me.SqlUpdateArtistShowInfo.CommandText = "UPDATE dbo.artists SET artistid = @artistid, ainfoid = @Param1, panels = @panels," & _
			" tables = @tables, prints = @prints, alley = @alley, fees = @fees, retpostage = " & _
			"@retpostage, award = @award, mailin = @mailin, wantpower = @wantpower, wantlight" & _
			"s = @wantlights, wantdoublewide = @wantdoublewide, printshop = @printshop, locat" & _
			"ion = @location, comment = @comment, feeadjust = @feeadjust, shipping = @shipping" & _
			" WHERE (artistid = @Original_artistid) AND (ainfoid = @Original_ainfoid) AND (al" & _
			"ley = @Original_alley) AND (award = @Original_award OR @Original_award IS NULL A" & _
			"ND award IS NULL) AND (comment = @Original_comment OR @Original_comment IS NULL " & _
			"AND comment IS NULL) AND (fees = @Original_fees) AND (location = @Original_locat" & _
			"ion OR @Original_location IS NULL AND location IS NULL) AND (mailin = @Original_" & _
			"mailin) AND (panels = @Original_panels) AND (prints = @Original_prints) AND (pri" & _
			"ntshop = @Original_printshop) AND (retpostage = @Original_retpostage OR @Origina" & _
			"l_retpostage IS NULL AND retpostage IS NULL) AND (tables = @Original_tables) AND" & _
			" (wantdoublewide = @Original_wantdoublewide) AND (wantlights = @Original_wantligh" & _
			"ts) AND (wantpower = @Original_wantpower) AND (feeadjust = @Original_feeadjust O" & _
			"R @Original_feeadjust IS NULL AND feeadjust IS NULL) AND (shipping = @Original_sh" & _
			"ipping OR @Original_shipping IS NULL AND shipping IS NULL)"
		Me.SqlUpdateArtistShowInfo.Connection = Me.cnArtshow
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Param1", System.Data.SqlDbType.Int, 4, "ainfoid"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@panels", System.Data.SqlDbType.Int, 4, "panels"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tables", System.Data.SqlDbType.Int, 4, "tables"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@prints", System.Data.SqlDbType.Int, 4, "prints"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alley", System.Data.SqlDbType.Int, 4, "alley"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fees", System.Data.SqlDbType.Money, 8, "fees"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@retpostage", System.Data.SqlDbType.Money, 8, "retpostage"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@award", System.Data.SqlDbType.Money, 8, "award"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mailin", System.Data.SqlDbType.Bit, 1, "mailin"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantpower", System.Data.SqlDbType.Bit, 1, "wantpower"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantlights", System.Data.SqlDbType.Bit, 1, "wantlights"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wantdoublewide", System.Data.SqlDbType.Bit, 1, "wantdoublewide"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printshop", System.Data.SqlDbType.Bit, 1, "printshop"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@location", System.Data.SqlDbType.VarChar, 40, "location"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@comment", System.Data.SqlDbType.VarChar, 60, "comment"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@feeadjust", System.Data.SqlDbType.Money, 8, "feeadjust"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@shipping", System.Data.SqlDbType.VarChar, 30, "shipping"))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ainfoid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ainfoid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_alley", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "alley", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_award", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "award", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_comment", System.Data.SqlDbType.VarChar, 60, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "comment", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_fees", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "fees", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_location", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "location", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_mailin", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "mailin", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_panels", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "panels", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_prints", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "prints", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printshop", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printshop", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_retpostage", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "retpostage", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_tables", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "tables", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_wantdoublewide", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wantdoublewide", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_wantlights", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wantlights", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_wantpower", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "wantpower", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_feeadjust", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "feeadjust", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistShowInfo.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_shipping", System.Data.SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "shipping", System.Data.DataRowVersion.Original, Nothing))
		'
		'daArtistType
		'
		Me.daArtistType.SelectCommand = Me.SqlSelectArtistType
		Me.daArtistType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("atypeid", "atypeid"), New System.Data.Common.DataColumnMapping("atypename", "atypename")})})
		'
		'SqlSelectArtistType
		'
		Me.SqlSelectArtistType.CommandText = "SELECT atypeid, atypename FROM dbo.artisttype"
		Me.SqlSelectArtistType.Connection = Me.cnArtshow
		'
		'daArtistPayments
		'
		Me.daArtistPayments.DeleteCommand = Me.SqlDeleteArtistPayments
		Me.daArtistPayments.InsertCommand = Me.SqlInsertArtistPayments
		Me.daArtistPayments.SelectCommand = Me.SqlSelectArtistPayments
		Me.daArtistPayments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistPayments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("paymentid", "paymentid"), New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("amount", "amount"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("received", "received")})})
		Me.daArtistPayments.UpdateCommand = Me.SqlUpdateArtistPayments
		'
		'SqlDeleteArtistPayments
		'
		Me.SqlDeleteArtistPayments.CommandText = "DELETE FROM dbo.payments WHERE (paymentid = @Original_paymentid) AND (amount = @O" & _
			"riginal_amount) AND (artistid = @Original_artistid) AND (received = @Original_re" & _
			"ceived) AND (type = @Original_type OR @Original_type IS NULL AND type IS NULL)"
		Me.SqlDeleteArtistPayments.Connection = Me.cnArtshow
		Me.SqlDeleteArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_paymentid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "paymentid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_amount", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "amount", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_received", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "received", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_type", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "type", System.Data.DataRowVersion.Original, Nothing))
		'
		'SqlInsertArtistPayments
		'
		Me.SqlInsertArtistPayments.CommandText = "INSERT INTO dbo.payments(artistid, amount, type, received) VALUES (@artistid, @am" & _
			"ount, @type, @received)"
		Me.SqlInsertArtistPayments.Connection = Me.cnArtshow
		Me.SqlInsertArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
		Me.SqlInsertArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@amount", System.Data.SqlDbType.Money, 8, "amount"))
		Me.SqlInsertArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 20, "type"))
		Me.SqlInsertArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@received", System.Data.SqlDbType.DateTime, 8, "received"))
		'
		'SqlSelectArtistPayments
		'
		Me.SqlSelectArtistPayments.CommandText = "SELECT paymentid, artistid, amount, type, received FROM dbo.payments WHERE (arti" & _
			"stid = @artistid)"
		Me.SqlSelectArtistPayments.Connection = Me.cnArtshow
		Me.SqlSelectArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
		'
		'SqlUpdateArtistPayments
		'
		Me.SqlUpdateArtistPayments.CommandText = "UPDATE dbo.payments SET artistid = @artistid, amount = @amount, type = @type, rec" & _
			"eived = @received WHERE (paymentid = @Original_paymentid) AND (amount = @Origina" & _
			"l_amount) AND (artistid = @Original_artistid) AND (received = @Original_received" & _
			") AND (type = @Original_type) OR (paymentid = @Original_paymentid) AND (amount =" & _
			" @Original_amount) AND (artistid = @Original_artistid) AND (received = @Original" & _
			"_received) AND (type IS NULL) AND (@Original_type IS NULL)"
		Me.SqlUpdateArtistPayments.Connection = Me.cnArtshow
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@amount", System.Data.SqlDbType.Money, 8, "amount"))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 20, "type"))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@received", System.Data.SqlDbType.DateTime, 8, "received"))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_paymentid", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "paymentid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_amount", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "amount", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_received", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "received", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateArtistPayments.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_type", System.Data.SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "type", System.Data.DataRowVersion.Original, Nothing))
		'
		'daArtistShowNames
		'
		Me.daArtistShowNames.SelectCommand = Me.SqlSelectArtistShowNames
		Me.daArtistShowNames.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistShowNames", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("lastname", "lastname"), New System.Data.Common.DataColumnMapping("firstname", "firstname"), New System.Data.Common.DataColumnMapping("artistid", "artistid")})})
		'
		'SqlSelectArtistShowNames
		'
		Me.SqlSelectArtistShowNames.CommandText = "SELECT i.lastname, i.firstname, a.artistid, i.ainfoid FROM dbo.artinfo i INNER JO" & _
			"IN dbo.artists a ON i.ainfoid = a.ainfoid"
		Me.SqlSelectArtistShowNames.Connection = Me.cnArtshow
		'
		'daArtistPieces
		'
		Me.daArtistPieces.DeleteCommand = Me.SqlDeleteArtistPieces
		Me.daArtistPieces.InsertCommand = Me.SqlInsertArtistPieces
		Me.daArtistPieces.SelectCommand = Me.SqlSelectArtistPieces
		Me.daArtistPieces.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ArtistPieces", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("artistid", "artistid"), New System.Data.Common.DataColumnMapping("pieceno", "pieceno"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("medium", "medium"), New System.Data.Common.DataColumnMapping("printno", "printno"), New System.Data.Common.DataColumnMapping("printrun", "printrun"), New System.Data.Common.DataColumnMapping("minbid", "minbid"), New System.Data.Common.DataColumnMapping("quicksale", "quicksale"), New System.Data.Common.DataColumnMapping("afterauction", "afterauction"), New System.Data.Common.DataColumnMapping("minafterauction", "minafterauction"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("buyerid", "buyerid"), New System.Data.Common.DataColumnMapping("sold", "sold"), New System.Data.Common.DataColumnMapping("auctionseq", "auctionseq")})})
		Me.daArtistPieces.UpdateCommand = Me.SqlUpdateArtistPieces
		'
		'SqlDeleteArtistPieces
		'
		Me.SqlDeleteArtistPieces.CommandText = "DELETE FROM dbo.pieces WHERE (artistid = @Original_artistid) AND (pieceno = @Orig" & _
			"inal_pieceno) AND (afterauction = @Original_afterauction OR @Original_afterauctio" & _
			"n IS NULL AND afterauction IS NULL) AND (auctionseq = @Original_auctionseq OR @O" & _
			"riginal_auctionseq IS NULL AND auctionseq IS NULL) AND (buyerid = @Original_buye" & _
			"rid OR @Original_buyerid IS NULL AND buyerid IS NULL) AND (description = @Origina" & _
			"l_description) AND (medium = @Original_medium OR @Original_medium IS NULL AND me" & _
			"dium IS NULL) AND (minafterauction = @Original_minafterauction) AND (minbid = @O" & _
			"riginal_minbid OR @Original_minbid IS NULL AND minbid IS NULL) AND (printno = @Or" & _
			"iginal_printno OR @Original_printno IS NULL AND printno IS NULL) AND (printrun = " & _
			"@Original_printrun OR @Original_printrun IS NULL AND printrun IS NULL) AND (quick" & _
			"sale = @Original_quicksale OR @Original_quicksale IS NULL AND quicksale IS NULL) " & _
			"AND (sold = @Original_sold OR @Original_sold IS NULL AND sold IS NULL) AND (state" & _
			" = @Original_state)"
		Me.SqlDeleteArtistPieces.Connection = Me.cnArtshow
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_artistid", System.Data.SqlDbType.VarChar, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "artistid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_pieceno", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "pieceno", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_afterauction", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "afterauction", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_auctionseq", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "auctionseq", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_buyerid", System.Data.SqlDbType.VarChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "buyerid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_description", System.Data.SqlDbType.VarChar, 80, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "description", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_medium", System.Data.SqlDbType.VarChar, 40, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "medium", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_minafterauction", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "minafterauction", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_minbid", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "minbid", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printno", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printno", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_printrun", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "printrun", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_quicksale", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "quicksale", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_sold", System.Data.SqlDbType.Money, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "sold", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_state", System.Data.SqlDbType.VarChar, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "state", System.Data.DataRowVersion.Original, Nothing))
		'
		'SqlInsertArtistPieces
		'
		Me.SqlInsertArtistPieces.CommandText = "INSERT INTO dbo.pieces(artistid, pieceno, description, medium, printno, printrun, " & _
			"minbid, quicksale, afterauction, minafterauction, state, buyerid, sold, auctionse" & _
			"q) VALUES (@artistid, @pieceno, @description, @medium, @printno, @printrun, @minb" & _
			"id, @quicksale, @afterauction, @minafterauction, @state, @buyerid, @sold, @auctio" & _
			"nseq)"
		Me.SqlInsertArtistPieces.Connection = Me.cnArtshow
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@pieceno", System.Data.SqlDbType.Int, 4, "pieceno"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 80, "description"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medium", System.Data.SqlDbType.VarChar, 40, "medium"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printno", System.Data.SqlDbType.Int, 4, "printno"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printrun", System.Data.SqlDbType.Int, 4, "printrun"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@minbid", System.Data.SqlDbType.Money, 8, "minbid"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@quicksale", System.Data.SqlDbType.Money, 8, "quicksale"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@afterauction", System.Data.SqlDbType.Money, 8, "afterauction"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@minafterauction", System.Data.SqlDbType.VarChar, 1, "minafterauction"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.VarChar, 1, "state"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@buyerid", System.Data.SqlDbType.VarChar, 5, "buyerid"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sold", System.Data.SqlDbType.Money, 8, "sold"))
		Me.SqlInsertArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@auctionseq", System.Data.SqlDbType.Int, 4, "auctionseq"))
		'
		'SqlSelectArtistPieces
		'
		Me.SqlSelectArtistPieces.CommandText = "SELECT artistid, pieceno, description, medium, printno, printrun, minbid, quicksa" & _
			"le, afterauction, minafterauction, state, buyerid, sold, auctionseq FROM dbo.pie" & _
			"ces WHERE (artistid = @artistid)"
		Me.SqlSelectArtistPieces.Connection = Me.cnArtshow
		Me.SqlSelectArtistPieces.Parameters.Add(New System.Data.SqlClient.SqlParameter("@artistid", System.Data.SqlDbType.VarChar, 4, "artistid"))
	End Sub
End Class
