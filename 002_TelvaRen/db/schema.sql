-- TelvaRen database: the tables, columns and views the program's SQL names (inventory and web catalogs in one database).
-- Text is citext (compared case-insensitively, as SQL Server does by default); dates are timestamps.
CREATE EXTENSION IF NOT EXISTS citext;

-- Text + integer adds as numbers, as SQL Server converts the text (LastValue=LastValue+1).
CREATE FUNCTION citext_plus_int(citext, integer) RETURNS numeric
  LANGUAGE sql IMMUTABLE AS 'SELECT $1::text::numeric + $2';
CREATE OPERATOR + (LEFTARG = citext, RIGHTARG = integer, FUNCTION = citext_plus_int);

CREATE TABLE M_UserMaster (
  FCode citext NOT NULL, Passw citext, Status citext, LoginStatus citext, LastLogOutTime citext,
  BranchCode citext NOT NULL, GroupId integer,
  PRIMARY KEY (FCode, BranchCode));

CREATE TABLE M_LedgerMaster (
  PartyCode citext PRIMARY KEY, PartyName citext, GroupId integer, PGroupId integer,
  ParentPartyCode citext, RequestTo citext, CityCode integer, StateCode integer,
  Address1 citext, Address2 citext, Tehsil citext, PinCode numeric, PhoneNo citext, MobileNo citext,
  FaxNo citext, TinNo citext, CstNo citext, BankAcNo citext, BankName citext, AccountVerify citext,
  RecommandBy citext, ContactPerson citext, ActiveStatus citext, Remarks citext, OnWebSite citext,
  RecTimeStamp timestamp, E_MailAdd citext, NewFld1 citext, Company citext, CreditLimit numeric);
CREATE TABLE TempLedgerMaster (LIKE M_LedgerMaster);

CREATE TABLE M_CityStateMaster (CityCode integer, CityName citext, DistrictCode integer);
CREATE TABLE M_DistrictMaster (DistrictCode integer, DistrictName citext, StateCode integer);
CREATE TABLE M_StateDivMaster (StateCode integer, StateName citext, ActiveStatus citext, DivisionCode integer);
CREATE TABLE M_DivisionMaster (DivisionCode integer, DivisionName citext);
CREATE TABLE M_GroupMaster (GroupId integer, GroupName citext, PGroupId integer, Prefix citext);
CREATE TABLE M_VersionInfo (VersionNo citext);
CREATE TABLE M_VersionUpdateMaster (FCode citext, VersionNo citext, Ip citext);
CREATE TABLE M_SessnMaster (SessId integer, StartDate timestamp, EndDate timestamp);
CREATE TABLE M_CompanyMaster (CompName citext, CompAdd citext, CompCstNo citext, CompCIN citext);
CREATE TABLE M_RepurchaseFlag (Flag integer);
CREATE TABLE M_BillCondition (GroupId integer, MaxAmount numeric);
CREATE TABLE M_PartyWiseBillCondition (PartyCode citext, MaxAmount numeric);
CREATE TABLE M_CardIssue (CodeNo citext, LoginStatus citext, LastLogOutTime citext);
CREATE TABLE M_SmsInfo (ClientId citext, UserId citext, Passw citext, IsSend citext, URL citext, ActiveStatus citext);

CREATE TABLE M_ProductMaster (
  ProdId citext, ProductCode numeric, ProductName citext, ProductDesc citext, CatId integer,
  Mrp numeric, DP numeric, Bv numeric, PV numeric DEFAULT 0, Cv numeric DEFAULT 0, Costing numeric, Weight numeric,
  IsCardIssue citext, IsDiscount citext, ActiveStatus citext, Company citext, ItemType citext,
  OnWebsite citext, GenerateBy citext, ImagePath citext DEFAULT '', IsImage citext DEFAULT 'N', Purchasefrom citext,
  Prefix citext, TaxType citext);
CREATE TABLE M_CatMaster (CatId integer, CatName citext, Prefix citext, ActiveStatus citext);
CREATE TABLE M_TaxMaster (
  ProdCode citext NOT NULL, ProdName citext, StateCode integer NOT NULL, VatTax numeric, CstTax numeric,
  WithCForm numeric, STax numeric, AValue numeric, ActiveStatus citext, Company citext, Remarks citext,
  PRIMARY KEY (ProdCode, StateCode));
CREATE TABLE M_BatchMaster (
  ProdId citext NOT NULL, BatchNo citext NOT NULL, SupplierCode citext NOT NULL, BatchBy citext,
  MfgDate timestamp, ExpDate timestamp, IsExpired citext, Mrp numeric, Costing numeric, Tax numeric,
  Dp numeric, Bv numeric, Remarks citext, Company citext, ActiveStatus citext DEFAULT 'Y',
  PRIMARY KEY (SupplierCode, ProdId, BatchNo));
CREATE TABLE M_BarCodeMaster (
  GenerateDate timestamp, GenerateBy citext, SupplierCode citext, ProdId citext, BatchNo citext,
  BarCodeType citext, BarCode citext, Remarks citext, Company citext);
CREATE TABLE ChildProductRegistration (
  ParentProdId citext, ParentBatchNo citext, SubProdId citext PRIMARY KEY, SubBatchNo citext,
  OfferId integer, ProductOfferId integer, ParentProdQty integer, SubProdQty integer,
  FromDate timestamp, ToDate timestamp, IsCardIssue citext, IsDiscount citext, TaxApplied citext,
  BvApplied citext, Remarks citext, Scheme citext, Company citext, ActiveStatus citext,
  RecTimeStamp timestamp, DP numeric DEFAULT 0);
CREATE TABLE TempChildProductRegistration (LIKE ChildProductRegistration);
CREATE TABLE M_OfferType (OfferId integer, OfferType citext);
CREATE TABLE M_OfferProductType (OpId integer, OfferProductType citext);
CREATE TABLE TaxType (TaxId integer, TaxType citext);
CREATE TABLE M_Rol (ProdId citext, GroupId integer, Qty numeric, MinPurchaseQty numeric);
CREATE TABLE M_PartyDiscount (GroupId integer, Commission numeric);
CREATE TABLE M_ExtraDiscount (GroupId integer, ProdId citext, ExtraDiscount numeric);
CREATE TABLE M_MaxDiscount (ProdId citext, PackageId integer, MaxDiscount numeric, VValue numeric, MinAmt numeric);
CREATE TABLE M_SpecialProductDiscount (ProdId citext, MaxDiscount numeric);
CREATE TABLE M_KitUnitMaster (UnitId integer, KitName citext, ActiveStatus citext);

CREATE TABLE Im_CurrentStock (
  SupplierCode citext, RefNo citext, StockDate timestamp, FCode citext, ProdId citext, BatchCode citext,
  Qty numeric, SType citext, Remarks citext, ActiveStatus citext);
CREATE TABLE M_InwardMain (
  InwardNo citext, GrNo integer, InwardBy citext, SupplierCode citext, SupplierName citext,
  OrderDate timestamp, DeliveryDate timestamp, RecvDate timestamp, RefNo citext, TotalTaxAmt numeric,
  TotalAmt numeric, TotalDiscount numeric DEFAULT 0, RndOff numeric, NetPayable numeric,
  ActiveStatus citext DEFAULT 'Y', Remarks citext DEFAULT '');
CREATE TABLE M_InwardDetail (
  InwardNo citext, GrNo integer, InwardBy citext, ProdCode citext, ProdName citext, BatchNo citext,
  Qty numeric, Rate numeric, Tax numeric, TaxAmt numeric, TotalAmt numeric, DiscountAmt numeric,
  RecTimeStamp timestamp);
CREATE TABLE M_Initials (CompId integer, RefType citext, Prefix citext, LastValue citext);

CREATE TABLE M_FormGeneration (
  FormNo integer, ProdId citext, FCode citext, SoldBy citext, ChallanNo citext, LastModified citext,
  ActiveStatus citext, GeneratedBy citext, Remarks citext, Uploaded citext, UnitId integer, ScratchNo citext);
CREATE TABLE TrnFormGeneration (
  FormNo integer, InvoiceNo citext, FCode citext, SoldBy citext, Remarks citext, RecTimeStamp timestamp);

CREATE TABLE TrnBillMain (
  BillNo citext, SBillNo integer, BillDate timestamp, Ctype citext, SoldBy citext, FCode citext,
  PartyName citext, FType citext, SupplierId integer, ChDDNo numeric, ChDate timestamp, ChAmt numeric,
  BankName citext, FormNo integer, CardAmount numeric DEFAULT 0, TaxAmount numeric, Discount numeric DEFAULT 0,
  DiscountAmt numeric DEFAULT 0, KitBvValue numeric, BvValue numeric, PvValue numeric, NetPayable numeric,
  Amount numeric, BillType citext, PayMode citext, SessId integer, BvTransfer citext, ActiveStatus citext,
  RndOff numeric, BillTo citext, JType citext, Unit numeric, DcNo numeric, Remarks citext,
  RecTimeStamp timestamp, BillFor citext, IsReceive citext DEFAULT 'N', Series citext, Lr citext, LrDate citext,
  TransporterName citext, DispatchTo citext, FreightType citext, FreightAmt numeric);
CREATE TABLE TrnBillDetails (
  BillNo citext, SBillNo integer, BillDate timestamp, SupplierId integer, SoldBy citext, FType citext,
  FCode citext, RefNo citext, FormNo integer, ProductId citext, ProductName citext, BatchNo citext,
  Qty numeric, Rate numeric, Bv numeric, Pv numeric, PvValue numeric, BvValue numeric, IsKitBv citext,
  TaxType citext, Tax numeric, TaxAmount numeric, Discount numeric, NetAmount numeric, Series citext,
  BillFor citext, Remarks citext);
CREATE TABLE TempBillMain (
  BillNo citext, SBillNo integer, BillDate timestamp, SoldBy citext, FCode citext, FormNo integer,
  TotalBv numeric, TotalKitBv numeric, Amount numeric, TaxAmount numeric, TotalAmount numeric,
  SessId integer, BvTransfer citext);
CREATE TABLE TrnVoucher (
  VoucherNo integer, VoucherDate timestamp, DepoCode citext, DrTo citext, CrTo citext, Amount numeric,
  Narration citext, RefNo citext, AccDocType citext, AccRemark citext);
CREATE TABLE TempVoucher (RefNo citext);
CREATE TABLE M_CouponSalesDetail (
  SessId integer, FormNo integer, Amount numeric, RefNo citext, BillDate timestamp, FCode citext,
  FType citext, Remarks citext, RecTimeStamp timestamp, AType citext);
CREATE TABLE TrnEncashmentDetail (
  SessId integer, IdNo citext, FormNo integer, MemName citext, AvailBal numeric, Amount numeric,
  RemainBal numeric, RefNo citext, BillDate timestamp, FCode citext, FType citext, Remarks citext,
  RecTimeStamp timestamp, AType citext);
CREATE TABLE TrnPartyPaymentRequest (
  ReqNo integer, ReqDate timestamp, PartyCode citext, PId integer, PayMode citext, BankCode integer,
  BankName citext, AccNo citext, Amount numeric, Narration citext);
CREATE TABLE M_PaymodeMaster (PId integer, PayMode citext);
CREATE TABLE M_CustMaster (CustomerCode citext, CustomerName citext);

CREATE TABLE TrnOrderMain (
  GroupId integer, PGroupId integer, OrderNo integer, SOrderNo citext, OrderBy citext, OrderTo citext,
  OrderDate timestamp, RefNo citext, ChNo numeric, ChDate timestamp, ChAmt numeric, BankName citext,
  TotalAmount numeric, OType citext, Status citext, BillNo citext);
CREATE TABLE TrnOrderDetail (
  OrderNo integer, OrderBy citext, ProductCode citext, ProductName citext, Qty numeric, Rate numeric,
  Tax numeric, Amount numeric, TaxAmount numeric, CardStatus citext, TaxType citext, DispatchQty numeric,
  RemQty numeric, OrdType citext, Status citext);
CREATE TABLE TrnSalesReturnMain (
  SReturnNo citext, SrNo integer, ReturnBy citext, FType citext, ReturnDate timestamp, RefNo citext,
  ReturnTo citext, RndOff numeric, TotalAmount numeric, TaxAmount numeric, NetPayable numeric,
  ActiveStatus citext, Status citext, RecTimeStamp timestamp DEFAULT now());
CREATE TABLE TrnSalesReturnDetail (
  SrNo integer, ReturnBy citext, FType citext, ReturnDate timestamp, ProdId citext, BatchNo citext,
  ProductName citext, ReturnQty numeric, Rate numeric, Tax numeric, Amount numeric, TaxAmount numeric,
  Status citext, AcceptQty numeric DEFAULT 0, RemainingQty numeric);
CREATE TABLE TrnChallanMain (
  SReturnNo citext, SrNo integer, ReturnBy citext, FType citext, ReturnDate timestamp, RefNo citext,
  ReturnTo citext, RndOff numeric, TotalAmount numeric, TaxAmount numeric, NetPayable numeric,
  ActiveStatus citext, Remarks citext, Status citext);
CREATE TABLE TrnChallanDetail (
  SrNo integer, ChallanNo citext, ReturnBy citext, FType citext, ReturnDate timestamp, ProdId citext,
  BatchNo citext, ProductName citext, ReturnQty numeric, Rate numeric, Tax numeric, Amount numeric,
  TaxAmount numeric, Status citext);

-- Web catalog.
CREATE TABLE MstDist (
  IdNo citext, FormNo integer, MemName citext, Passwd citext, KitId integer, MobileNo citext,
  StateId integer, Address1 citext);
CREATE TABLE MstState (StateId integer, StateName citext);
CREATE TABLE MstSessnMaster (SessId integer);
CREATE TABLE M_MemberMaster (FormNo integer, IdNo citext);
CREATE TABLE FormGeneration (
  FormNo integer, ChallanNo citext, LastModifiedBy citext, DepoCode citext, PucCode citext, ActiveStatus citext);
CREATE TABLE M_ActiveCardProduct (ProdId citext);

-- Views.
-- A bill paid by several wallet modes has one voucher coded 'V,E', 'D,E' or 'V,D,E': one row per mode,
-- with that mode's amount from its bill (E: Discount, V: DiscountAmt, D: CardAmount).
CREATE VIEW TrnPaymentDetail AS
  SELECT AccDocType, Amount, CrTo, VoucherDate FROM TrnVoucher WHERE AccDocType IS NULL OR AccDocType NOT LIKE '%,%'
  UNION ALL
  SELECT m.Mode::citext, CASE m.Mode WHEN 'E' THEN b.Discount WHEN 'V' THEN b.DiscountAmt ELSE b.CardAmount END,
         v.CrTo, v.VoucherDate
  FROM TrnVoucher v
  JOIN TrnBillMain b ON b.BillNo = v.RefNo AND b.SoldBy = v.CrTo
  CROSS JOIN LATERAL unnest(string_to_array(v.AccDocType::text, ',')) AS m(Mode)
  WHERE v.AccDocType LIKE '%,%';

CREATE VIEW "v#payoutsummary" AS
  SELECT s.SessId,
         ('Closing - {' || s.SessId || '} >> ' || to_char(s.StartDate, 'DD-Mon-YYYY') || ' >> '
          || coalesce(to_char(s.EndDate, 'DD-Mon-YYYY'), ''))::citext AS ClosingName,
         l.PartyCode, l.PartyName, sum(v.Amount) AS NetIncentive
  FROM M_SessnMaster s
  JOIN TrnVoucher v ON v.AccDocType = 'P' AND v.VoucherDate >= s.StartDate
                   AND (s.EndDate IS NULL OR v.VoucherDate <= s.EndDate)
  JOIN M_LedgerMaster l ON l.PartyCode = v.CrTo
  GROUP BY s.SessId, s.StartDate, s.EndDate, l.PartyCode, l.PartyName;

CREATE VIEW "v#idwisepaymentsummary" AS
  SELECT l.PartyCode, l.PartyName, v.RefNo, v.VoucherDate AS Date, v.Amount, v.AccRemark AS IDNo,
         v.Narration, v.AccDocType AS PayType
  FROM TrnVoucher v JOIN M_LedgerMaster l ON l.PartyCode = v.CrTo;

CREATE VIEW "v#selfkitbusiness" AS
  SELECT m.SoldBy AS PartyCode, m.SessId AS SessID, d.ProductId, coalesce(p.Prefix, '0') AS KitPrefix,
         sum(d.BvValue) AS KitCommission, sum(d.Qty) AS TotalKitSale, sum(d.NetAmount) AS KitBusiness
  FROM TrnBillMain m
  JOIN TrnBillDetails d ON d.BillNo = m.BillNo
  JOIN M_ProductMaster p ON p.ProdId = d.ProductId AND p.IsCardIssue = 'Y'
  WHERE m.ActiveStatus = 'Y'
  GROUP BY m.SoldBy, m.SessId, d.ProductId, p.Prefix;

CREATE VIEW "v#downpartykitsaledetail" AS
  SELECT DISTINCT k.ProductId, k.SessID, l.RequestTo AS PartyCode
  FROM "v#selfkitbusiness" k JOIN M_LedgerMaster l ON l.PartyCode = k.PartyCode;

CREATE VIEW "v#newpayoutstatement" AS
  SELECT l.PartyCode, s.SessId,
         coalesce((SELECT sum(NetIncentive) FROM "v#payoutsummary" p
                   WHERE p.SessId = s.SessId AND p.PartyCode = l.PartyCode), 0) AS NetIncentive,
         dl.PartyCode AS DwnPartyCode,
         coalesce((SELECT sum(b.PvValue) FROM TrnBillMain b
                   WHERE b.SoldBy = dl.PartyCode AND b.SessId = s.SessId AND b.ActiveStatus = 'Y'), 0) AS TotalPV,
         coalesce((SELECT max(k.KitPrefix) FROM "v#selfkitbusiness" k
                   WHERE k.PartyCode = l.PartyCode AND k.SessID = s.SessId), '0')::citext AS KitPrefix,
         (CASE WHEN coalesce(l.TinNo, '0') IN ('', '0') THEN 'N' ELSE 'Y' END)::citext AS SelfGStatus,
         coalesce((SELECT sum(k.KitBusiness) FROM "v#selfkitbusiness" k
                   WHERE k.PartyCode = l.PartyCode AND k.SessID = s.SessId), 0) AS SelfBusinessKit,
         coalesce(pd.Commission, 0) AS PvPer,
         round(coalesce((SELECT sum(b.PvValue) FROM TrnBillMain b
                   WHERE b.SoldBy = dl.PartyCode AND b.SessId = s.SessId AND b.ActiveStatus = 'Y'), 0)
           * coalesce(pd.Commission, 0) / 100, 2) AS TotalPVCom,
         s.StartDate, coalesce(s.EndDate, now()::timestamp) AS EndDate,
         NULL::bytea AS FirmLogo, NULL::bytea AS Firm1Logo
  FROM M_SessnMaster s
  CROSS JOIN M_LedgerMaster l
  JOIN M_LedgerMaster dl ON dl.RequestTo = l.PartyCode
  LEFT JOIN M_PartyDiscount pd ON pd.GroupId = l.GroupId;

CREATE VIEW V_BillPaymentSummary AS
SELECT b.BillNo, b.BillDate, b.SoldBy AS PartyCode, l.PartyName,
       b.FCode AS IdNo, b.PartyName AS MemName, b.NetPayable,
       COALESCE(b.Discount, 0) AS VeldatoMoney,
       COALESCE(b.DiscountAmt, 0) AS ProductVoucher,
       COALESCE(b.CardAmount, 0) AS CouponDiscount
FROM TrnBillMain b
LEFT JOIN M_LedgerMaster l ON l.PartyCode = b.SoldBy
WHERE b.ActiveStatus = 'Y';
