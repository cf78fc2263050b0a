-- The Artshow database: tables, function, view, procedures and seed rows.
CREATE TABLE dbo.artinfo (
 ainfoid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
 lastname varchar(40) NULL,
 firstname varchar(40) NULL,
 businessname varchar(40) NULL,
 address1 varchar(50) NULL,
 address2 varchar(50) NULL,
 city varchar(30) NULL,
 state varchar(20) NULL,
 zip varchar(10) NULL,
 country varchar(20) NULL,
 phone varchar(20) NULL,
 fax varchar(20) NULL,
 email varchar(40) NULL,
 web varchar(60) NULL,
 agent varchar(40) NULL,
 comment varchar(60) NULL,
 type varchar(1) NOT NULL,
 releaseaddr bit NOT NULL,
 releaseinet bit NOT NULL)
GO
CREATE TABLE dbo.artists (
 artistid varchar(4) NOT NULL PRIMARY KEY,
 ainfoid int NOT NULL,
 panels int NOT NULL,
 tables int NOT NULL,
 prints int NOT NULL,
 alley int NOT NULL,
 fees money NOT NULL,
 retpostage money NULL,
 award money NULL,
 mailin bit NOT NULL,
 wantpower bit NOT NULL,
 wantlights bit NOT NULL,
 wantdoublewide bit NOT NULL,
 printshop bit NOT NULL,
 location varchar(40) NULL,
 comment varchar(60) NULL,
 feeadjust money NULL,
 shipping varchar(30) NULL)
GO
CREATE TABLE dbo.pieces (
 artistid varchar(4) NOT NULL,
 pieceno int NOT NULL,
 description varchar(80) NOT NULL,
 medium varchar(40) NULL,
 reproduction bit NULL,
 printno int NULL,
 printrun int NULL,
 minbid money NULL,
 quicksale money NULL,
 afterauction money NULL,
 minafterauction varchar(1) NOT NULL,
 state varchar(1) NOT NULL,
 buyerid varchar(5) NULL,
 sold money NULL,
 auctionseq int NULL,
 CONSTRAINT pk_pieces PRIMARY KEY (artistid, pieceno))
GO
CREATE TABLE dbo.payments (
 paymentid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
 artistid varchar(4) NOT NULL,
 amount money NOT NULL,
 type varchar(20) NULL,
 received datetime NOT NULL)
GO
CREATE TABLE dbo.prints (
 artistid varchar(4) NOT NULL,
 printno int NOT NULL,
 description varchar(80) NOT NULL,
 medium varchar(40) NULL,
 numberofcopies int NOT NULL,
 numbersold int NOT NULL,
 price money NULL,
 CONSTRAINT pk_prints PRIMARY KEY (artistid, printno))
GO
CREATE TABLE dbo.bidders (
 bidderid nvarchar(5) NOT NULL PRIMARY KEY,
 lastname nvarchar(40) NULL,
 firstname nvarchar(40) NULL,
 fanname nvarchar(40) NULL,
 address1 nvarchar(50) NULL,
 address2 nvarchar(50) NULL,
 city nvarchar(30) NULL,
 state nvarchar(20) NULL,
 zip nvarchar(10) NULL,
 country nvarchar(20) NULL,
 phone nvarchar(20) NULL,
 email nvarchar(40) NULL,
 agent nvarchar(40) NULL,
 comment nvarchar(60) NULL)
GO
CREATE TABLE dbo.buyer_payments (
 paymentid int IDENTITY(1,1) NOT NULL PRIMARY KEY,
 teller varchar(7) NULL,
 buyerid varchar(5) NULL,
 amount money NULL,
 type varchar(20) NULL,
 pieces varchar(500) NULL,
 received datetime NULL DEFAULT (getdate()))
GO
CREATE TABLE dbo.artisttype (
 atypeid varchar(1) NOT NULL PRIMARY KEY,
 atypename varchar(20) NOT NULL)
GO
CREATE TABLE dbo.piecestates (
 pstateid varchar(1) NOT NULL PRIMARY KEY,
 pstatename varchar(20) NOT NULL)
GO
CREATE TABLE dbo.artshow_config (
 configid int NOT NULL PRIMARY KEY,
 lock_key nvarchar(20) NULL,
 conname nvarchar(40) NOT NULL,
 numbids int NOT NULL,
 numprtcontrol int NOT NULL,
 numprtreceipt int NOT NULL,
 panelfee money NOT NULL,
 tablefee money NOT NULL,
 mailinfee money NOT NULL,
 printfee money NOT NULL,
 alleyfee money NOT NULL,
 taxrate real NOT NULL,
 commission real NOT NULL,
 pscommission real NOT NULL,
 showmedium bit NOT NULL,
 showprtinfo bit NOT NULL,
 showquicksale bit NOT NULL,
 showafterauction bit NOT NULL,
 showprintshop bit NOT NULL,
 showartistalley bit NOT NULL,
 allowdelartist bit NOT NULL,
 allowdelpayment bit NOT NULL,
 allowdelpiece bit NOT NULL)
GO
CREATE FUNCTION dbo.YesNo (@v int) RETURNS varchar(3) AS BEGIN RETURN (CASE WHEN @v <> 0 THEN 'Yes' ELSE 'No' END) END
GO
-- Sold: pieces with a buyer. Returned: the pieces that checkout sets (or has set) to R.
CREATE VIEW dbo.artist_checkout AS SELECT a.artistid, i.firstname, i.lastname,
 (SELECT COUNT(*) FROM dbo.pieces p WHERE p.artistid = a.artistid AND p.buyerid IS NOT NULL) AS num_sold,
 (SELECT COUNT(*) FROM dbo.pieces p WHERE p.artistid = a.artistid AND p.state = 'B') AS num_broken,
 (SELECT COUNT(*) FROM dbo.pieces p WHERE p.artistid = a.artistid AND p.state = 'M') AS num_missing,
 (SELECT COUNT(*) FROM dbo.pieces p WHERE p.artistid = a.artistid AND p.state = 'W') AS num_withdrawn,
 (SELECT COUNT(*) FROM dbo.pieces p WHERE p.artistid = a.artistid AND p.buyerid IS NULL AND p.auctionseq IS NULL
   AND p.state NOT IN ('B', 'M', 'N', 'W')) AS num_returned
 FROM dbo.artists a INNER JOIN dbo.artinfo i ON i.ainfoid = a.ainfoid
GO
-- Puts an artist in the show under the next artist id: A001, A002, ...
CREATE PROCEDURE dbo.sp_add_artist @ainfoid int AS BEGIN
INSERT INTO dbo.artists (artistid, ainfoid, panels, tables, prints, alley, fees, mailin, wantpower, wantlights, wantdoublewide, printshop)
 SELECT 'A' + RIGHT('00' + CAST(ISNULL(MAX(CAST(SUBSTRING(artistid, 2, 3) AS int)), 0) + 1 AS varchar(3)), 3),
 @ainfoid, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0 FROM dbo.artists
END
GO
-- Takes an artist out of the show with the artist's pieces, prints and payments.
CREATE PROCEDURE dbo.sp_drop_artist @artistid varchar(4) AS BEGIN
DELETE FROM dbo.pieces WHERE artistid = @artistid;
DELETE FROM dbo.prints WHERE artistid = @artistid;
DELETE FROM dbo.payments WHERE artistid = @artistid;
DELETE FROM dbo.artists WHERE artistid = @artistid
END
GO
-- Deletes an artist, with the artist's show entry.
CREATE PROCEDURE dbo.sp_delete_artist @ainfoid int AS BEGIN
DELETE FROM dbo.pieces WHERE artistid IN (SELECT artistid FROM dbo.artists WHERE ainfoid = @ainfoid);
DELETE FROM dbo.prints WHERE artistid IN (SELECT artistid FROM dbo.artists WHERE ainfoid = @ainfoid);
DELETE FROM dbo.payments WHERE artistid IN (SELECT artistid FROM dbo.artists WHERE ainfoid = @ainfoid);
DELETE FROM dbo.artists WHERE ainfoid = @ainfoid;
DELETE FROM dbo.artinfo WHERE ainfoid = @ainfoid
END
GO
-- Adds a bidder under the next bidder id: B0001, B0002, ... (@bidderid is not used).
CREATE PROCEDURE dbo.sp_add_bidder @lastname nvarchar(40), @firstname nvarchar(40), @fanname nvarchar(40),
 @address1 nvarchar(50), @address2 nvarchar(50), @city nvarchar(30), @state nvarchar(20), @zip nvarchar(10),
 @country nvarchar(20), @phone nvarchar(20), @email nvarchar(40), @agent nvarchar(40), @comment nvarchar(60),
 @bidderid nvarchar(5) AS BEGIN
INSERT INTO dbo.bidders (bidderid, lastname, firstname, fanname, address1, address2, city, state, zip, country, phone, email, agent, comment)
 SELECT 'B' + RIGHT('000' + CAST(ISNULL(MAX(CAST(SUBSTRING(bidderid, 2, 4) AS int)), 0) + 1 AS varchar(4)), 4),
 @lastname, @firstname, @fanname, @address1, @address2, @city, @state, @zip, @country, @phone, @email, @agent, @comment
 FROM dbo.bidders
END
GO
-- One row per artist whose id is LIKE @artistid. paid: artist payments; totsold: pieces with a
-- buyer; totprints: print shop sales; total: what the show owes the artist.
CREATE PROCEDURE dbo.sp_artist_control @artistid nvarchar(20), @commission real, @pscommission real AS BEGIN
SELECT LTRIM(RTRIM(ISNULL(i.firstname, '') + ' ' + ISNULL(i.lastname, ''))) AS name, i.address1, i.address2,
 LTRIM(RTRIM(ISNULL(i.city, '') + ' ' + ISNULL(i.state, '') + ' ' + ISNULL(i.zip, ''))) AS address3,
 i.country, i.phone, i.fax, i.email, i.web, i.agent, a.artistid, a.panels, a.tables, a.fees, a.retpostage, a.award,
 ISNULL((SELECT SUM(amount) FROM dbo.payments WHERE artistid = a.artistid), 0) AS paid,
 ISNULL((SELECT SUM(sold) FROM dbo.pieces WHERE artistid = a.artistid AND buyerid IS NOT NULL), 0) AS totsold,
 ISNULL((SELECT SUM(numbersold * price) FROM dbo.prints WHERE artistid = a.artistid), 0) AS totprints,
 CAST(ISNULL((SELECT SUM(sold) FROM dbo.pieces WHERE artistid = a.artistid AND buyerid IS NOT NULL), 0) * @commission
  + ISNULL((SELECT SUM(numbersold * price) FROM dbo.prints WHERE artistid = a.artistid), 0) * @pscommission AS money) AS commission,
 CAST(ISNULL((SELECT SUM(sold) FROM dbo.pieces WHERE artistid = a.artistid AND buyerid IS NOT NULL), 0) * (1 - @commission)
  + ISNULL((SELECT SUM(numbersold * price) FROM dbo.prints WHERE artistid = a.artistid), 0) * (1 - @pscommission)
  + ISNULL((SELECT SUM(amount) FROM dbo.payments WHERE artistid = a.artistid), 0)
  - a.fees + ISNULL(a.award, 0) - ISNULL(a.retpostage, 0) - ISNULL(a.feeadjust, 0) AS money) AS total
 FROM dbo.artists a INNER JOIN dbo.artinfo i ON i.ainfoid = a.ainfoid WHERE a.artistid LIKE @artistid
END
GO
-- The show's counts and amounts, one row. Sales are pieces with a buyer; print shop sales are
-- numbersold * price; tax and commission are those sales times the rates.
CREATE PROCEDURE dbo.sp_artshow_stats @taxrate real, @commission real, @pscommission real AS BEGIN
SELECT (SELECT COUNT(*) FROM dbo.artists) AS numartists,
 (SELECT ISNULL(SUM(panels), 0) FROM dbo.artists) AS numpanels,
 (SELECT ISNULL(SUM(tables), 0) FROM dbo.artists) AS numtables,
 (SELECT COUNT(*) FROM dbo.artists WHERE mailin = 1) AS nummailin,
 (SELECT COUNT(*) FROM dbo.artists WHERE wantpower = 1) AS numpower,
 (SELECT COUNT(*) FROM dbo.artists WHERE wantlights = 1) AS numlights,
 (SELECT COUNT(*) FROM dbo.artists WHERE wantdoublewide = 1) AS numdwide,
 (SELECT COUNT(*) FROM dbo.artists WHERE printshop = 1) AS numprintshop,
 (SELECT ISNULL(SUM(prints), 0) FROM dbo.artists) AS numprints,
 (SELECT ISNULL(SUM(alley), 0) FROM dbo.artists) AS numalley,
 (SELECT COUNT(*) FROM dbo.bidders) AS numbidders,
 (SELECT COUNT(DISTINCT buyerid) FROM dbo.pieces) AS numbuyers,
 (SELECT COUNT(DISTINCT buyerid) FROM dbo.pieces WHERE buyerid NOT IN
   (SELECT buyerid FROM dbo.pieces WHERE state = 'S' AND buyerid IS NOT NULL)) AS numcollected,
 (SELECT COUNT(DISTINCT buyerid) FROM dbo.pieces WHERE state = 'S') AS numuncollected,
 (SELECT COUNT(*) FROM dbo.pieces) AS numpieces,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'D') AS numdisplayed,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'N') AS numnfs,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'B') AS numbroken,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'M') AS nummissing,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'W') AS numwithdrawn,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'R') AS numereturned,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'Q') AS numquicksale,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'S') AS numsold,
 (SELECT COUNT(*) FROM dbo.pieces WHERE state = 'P') AS numpaid,
 (SELECT COUNT(*) FROM dbo.pieces WHERE auctionseq IS NOT NULL) AS numauction,
 (SELECT COUNT(DISTINCT artistid) FROM dbo.prints) AS numpsartists,
 (SELECT ISNULL(SUM(numberofcopies), 0) FROM dbo.prints) AS numpsprints,
 (SELECT COUNT(*) FROM dbo.prints) AS numpsdistinct,
 (SELECT ISNULL(SUM(numbersold), 0) FROM dbo.prints) AS numpssold,
 (SELECT ISNULL(SUM(amount), 0) FROM dbo.payments) AS amtapayments,
 (SELECT ISNULL(SUM(fees), 0) FROM dbo.artists) AS amtafees,
 (SELECT ISNULL(SUM(retpostage), 0) FROM dbo.artists) AS amtretpostage,
 (SELECT ISNULL(SUM(award), 0) FROM dbo.artists) AS amtawards,
 (SELECT ISNULL(SUM(sold), 0) FROM dbo.pieces WHERE buyerid IS NOT NULL) AS amtsales,
 (SELECT ISNULL(SUM(sold), 0) FROM dbo.pieces WHERE buyerid IS NOT NULL AND auctionseq IS NOT NULL) AS amtauction,
 (SELECT ISNULL(SUM(sold), 0) FROM dbo.pieces WHERE state = 'Q') AS amtquicksale,
 (SELECT ISNULL(SUM(sold), 0) * @taxrate FROM dbo.pieces WHERE buyerid IS NOT NULL) AS amttaxcoll,
 (SELECT ISNULL(SUM(sold), 0) * @commission FROM dbo.pieces WHERE buyerid IS NOT NULL) AS amtcommission,
 (SELECT ISNULL(SUM(amount), 0) FROM dbo.buyer_payments) AS amtbpayments,
 (SELECT ISNULL(SUM(amount), 0) FROM dbo.buyer_payments WHERE type = 'Cash') AS amtbcash,
 (SELECT ISNULL(SUM(amount), 0) FROM dbo.buyer_payments WHERE type = 'Check') AS amtbcheck,
 (SELECT ISNULL(SUM(amount), 0) FROM dbo.buyer_payments WHERE type = 'Credit Card') AS amtbccard,
 (SELECT ISNULL(SUM(numbersold * price), 0) FROM dbo.prints) AS amtpssales,
 (SELECT ISNULL(SUM(numbersold * price), 0) * @taxrate FROM dbo.prints) AS amtpstaxcoll,
 (SELECT ISNULL(SUM(numbersold * price), 0) * @pscommission FROM dbo.prints) AS amtpscommission
END
GO
-- One row per bidder whose id is LIKE @bidderid. totsold: all pieces bought; prevpaid: the
-- bidder's payments; piececnt: pieces to pick up (S); pickedup: pieces picked up (P, Q).
CREATE PROCEDURE dbo.sp_bidder_receipt @taxrate real, @bidderid nvarchar(20) AS BEGIN
SELECT b.bidderid, LTRIM(RTRIM(ISNULL(b.firstname, '') + ' ' + ISNULL(b.lastname, ''))) AS name, b.address1, b.address2,
 LTRIM(RTRIM(ISNULL(b.city, '') + ' ' + ISNULL(b.state, '') + ' ' + ISNULL(b.zip, ''))) AS address3,
 b.country, b.phone, b.email, b.agent,
 ISNULL((SELECT SUM(sold) FROM dbo.pieces WHERE buyerid = b.bidderid), 0) AS totsold,
 CAST(ISNULL((SELECT SUM(sold) FROM dbo.pieces WHERE buyerid = b.bidderid), 0) * @taxrate AS money) AS tottax,
 ISNULL((SELECT SUM(amount) FROM dbo.buyer_payments WHERE buyerid = b.bidderid), 0) AS prevpaid,
 CAST(ISNULL((SELECT SUM(sold) FROM dbo.pieces WHERE buyerid = b.bidderid), 0) * (1 + @taxrate)
  - ISNULL((SELECT SUM(amount) FROM dbo.buyer_payments WHERE buyerid = b.bidderid), 0) AS money) AS amtdue,
 (SELECT COUNT(*) FROM dbo.pieces WHERE buyerid = b.bidderid AND state = 'S') AS piececnt,
 (SELECT COUNT(*) FROM dbo.pieces WHERE buyerid = b.bidderid AND state IN ('P', 'Q')) AS pickedup
 FROM dbo.bidders b WHERE b.bidderid LIKE @bidderid
END
GO
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('D', 'Displayed');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('S', 'Sold');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('R', 'Returned');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('B', 'Broken');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('M', 'Missing');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('N', 'NFS');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('W', 'Withdrawn');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('P', 'Paid');
INSERT INTO dbo.piecestates (pstateid, pstatename) VALUES ('Q', 'Quicksale');
INSERT INTO dbo.artisttype (atypeid, atypename) VALUES ('F', 'Full');
INSERT INTO dbo.artisttype (atypeid, atypename) VALUES ('A', 'Artist Alley');
INSERT INTO dbo.artisttype (atypeid, atypename) VALUES ('P', 'Print Shop');
INSERT INTO dbo.artshow_config (configid, conname, numbids, numprtcontrol, numprtreceipt, panelfee, tablefee, mailinfee,
 printfee, alleyfee, taxrate, commission, pscommission, showmedium, showprtinfo, showquicksale, showafterauction,
 showprintshop, showartistalley, allowdelartist, allowdelpayment, allowdelpiece)
 VALUES (1, 'Art Show', 8, 1, 1, 10, 10, 5, 1, 10, 0.075, 0.1, 0.1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
GO
