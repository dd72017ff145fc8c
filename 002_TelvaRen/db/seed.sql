-- TelvaRen starting data. Logins (user / password, GroupId):
--   depot1 / PASS1  (1, C&F depot)      puc1 / PASS1  (2, PUC)    epc1 / PASS1  (3, EPC)
--   av1    / PASS1  (4, Aarogya Vatika)  cps1 / PASS1  (7, CPS)    ss1  / PASS1  (8, Super Stockist)
--   avb1   / PASS1  (9, Aarogya Vatika Branch, under av1)
--   (the program keeps its passwords in capitals: Login Account upper-cases what is typed)
--   Member (group 6, web tables): IdNo 1001 / password pass1; a member's ID is its form number.

INSERT INTO M_VersionInfo (VersionNo) VALUES ('4.6');
INSERT INTO M_SessnMaster (SessId, StartDate, EndDate) VALUES (1, '2024-04-01', NULL);
INSERT INTO MstSessnMaster (SessId) VALUES (1);

INSERT INTO M_DivisionMaster (DivisionCode, DivisionName) VALUES (1, 'North');
INSERT INTO M_StateDivMaster (StateCode, StateName, ActiveStatus, DivisionCode) VALUES (1, 'Rajasthan', 'Y', 1);
INSERT INTO M_DistrictMaster (DistrictCode, DistrictName, StateCode) VALUES (1, 'Jaipur', 1);
INSERT INTO M_CityStateMaster (CityCode, CityName, DistrictCode) VALUES (1, 'Jaipur', 1);
INSERT INTO MstState (StateId, StateName) VALUES (1, 'Rajasthan');

INSERT INTO M_GroupMaster (GroupId, GroupName, PGroupId, Prefix) VALUES
  (0, 'Company', 0, 'W'), (1, 'C&F', 0, 'D'), (2, 'PUC', 1, 'P'), (3, 'EPC', 1, 'A'),
  (4, 'Aarogya Vatika', 1, 'MP'), (5, 'Supplier', 1, 'R'), (6, 'Distributor', 2, 'M'),
  (7, 'CPS', 1, 'C'), (8, 'Super Stockist', 1, 'SP'), (9, 'Aarogya Vatika Branch', 4, 'G');

INSERT INTO M_UserMaster (FCode, Passw, Status, LoginStatus, LastLogOutTime, BranchCode, GroupId) VALUES
  ('depot1', 'PASS1', 'Y', 'N', NULL, 'depot1', 1),
  ('puc1', 'PASS1', 'Y', 'N', NULL, 'puc1', 2),
  ('epc1', 'PASS1', 'Y', 'N', NULL, 'epc1', 3),
  ('av1', 'PASS1', 'Y', 'N', NULL, 'av1', 4),
  ('cps1', 'PASS1', 'Y', 'N', NULL, 'cps1', 7),
  ('ss1', 'PASS1', 'Y', 'N', NULL, 'ss1', 8),
  ('avb1', 'PASS1', 'Y', 'N', NULL, 'avb1', 9);

INSERT INTO M_LedgerMaster (PartyCode, PartyName, GroupId, PGroupId, ParentPartyCode, RequestTo, CityCode,
  StateCode, Address1, Address2, Tehsil, PinCode, PhoneNo, MobileNo, FaxNo, TinNo, CstNo, BankAcNo, BankName,
  AccountVerify, RecommandBy, ContactPerson, ActiveStatus, Remarks, OnWebSite, RecTimeStamp, E_MailAdd, NewFld1,
  Company, CreditLimit) VALUES
  ('depot1', 'Jaipur C&F Depot', 1, 0, 'WR', 'WR', 1, 1, '1 Station Road', 'Jaipur', 'Jaipur', 302001,
   '1412000001', '9000000001', '0', '8100000001', '0', '0', '', 'WR', '', 'Depot Manager', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0),
  ('puc1', 'Jaipur PUC', 2, 1, 'depot1', 'depot1', 1, 1, '2 Market Road', 'Jaipur', 'Jaipur', 302002,
   '1412000002', '9000000002', '0', '8100000002', '0', '0', '', 'depot1', '', 'PUC Manager', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0),
  ('epc1', 'Jaipur EPC', 3, 1, 'depot1', 'depot1', 1, 1, '3 Market Road', 'Jaipur', 'Jaipur', 302003,
   '1412000003', '9000000003', '0', '8100000003', '0', '0', '', 'depot1', '', 'EPC Manager', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0),
  ('av1', 'Jaipur Aarogya Vatika', 4, 1, 'depot1', 'depot1', 1, 1, '4 Market Road', 'Jaipur', 'Jaipur', 302004,
   '1412000004', '9000000004', '0', '8100000004', '0', '0', '', 'depot1', '', 'Vatika Manager', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0),
  ('cps1', 'Jaipur CPS', 7, 1, 'depot1', 'depot1', 1, 1, '7 Market Road', 'Jaipur', 'Jaipur', 302007,
   '1412000007', '9000000007', '0', '8100000007', '0', '0', '', 'depot1', '', 'CPS Manager', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0),
  ('ss1', 'Jaipur Super Stockist', 8, 1, 'depot1', 'depot1', 1, 1, '8 Market Road', 'Jaipur', 'Jaipur', 302008,
   '1412000008', '9000000008', '0', '8100000008', '0', '0', '', 'depot1', '', 'Stockist Manager', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0),
  ('avb1', 'Jaipur Aarogya Vatika Branch', 9, 4, 'av1', 'av1', 1, 1, '9 Market Road', 'Jaipur', 'Jaipur', 302009,
   '1412000009', '9000000009', '0', '8100000009', '0', '0', '', 'av1', '', 'Branch Manager', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0),
  ('sup1', 'Jaipur Supplier', 5, 1, 'depot1', 'depot1', 1, 1, '5 Industrial Area', 'Jaipur', 'Jaipur', 302005,
   '1412000005', '9000000005', '0', '8100000005', '0', '0', '', 'depot1', '', 'Supplier', 'Y', '', 'Y',
   '2024-04-01', '', NULL, 'R', 0);

INSERT INTO M_PartyWiseBillCondition (PartyCode, MaxAmount) VALUES
  ('depot1', 10000000), ('puc1', 1000000), ('epc1', 1000000), ('av1', 1000000), ('cps1', 1000000), ('ss1', 1000000),
  ('avb1', 1000000);
INSERT INTO M_BillCondition (GroupId, MaxAmount) VALUES (1, 0), (2, 0), (3, 0), (4, 0), (7, 0), (8, 0);
INSERT INTO M_RepurchaseFlag (Flag) VALUES (0);
INSERT INTO M_PartyDiscount (GroupId, Commission) VALUES
  (1, 0), (2, 10), (3, 12), (4, 10), (5, 0), (6, 0), (7, 8), (8, 15), (9, 10);

INSERT INTO M_Initials (CompId, RefType, Prefix, LastValue) VALUES
  (0, 'WC', 'WC', '1'), (1, 'ZALVOLOR', 'CNF', '1'), (1, 'SOBM', 'SOBM', '10000'), (2, 'PUC', 'PUC', '1'),
  (3, 'ADC', 'ADC', '1'), (4, 'MPUC', 'MPUC', '1'), (7, 'CPS', 'CPS', '1'), (8, 'Shoppy', 'SHP', '1'),
  (0, '0', 'Inward', '1');

INSERT INTO M_CatMaster (CatId, CatName, Prefix, ActiveStatus) VALUES (1, 'Health Care', 'HC', 'Y');
INSERT INTO M_ProductMaster (ProdId, ProductCode, ProductName, ProductDesc, CatId, Mrp, DP, Bv, PV, Cv, Costing,
  Weight, IsCardIssue, IsDiscount, ActiveStatus, Company, ItemType, OnWebsite, GenerateBy, ImagePath, IsImage,
  Purchasefrom, Prefix, TaxType) VALUES
  ('HC10001', 10001, 'Aloe Vera Juice', 'Aloe Vera Juice 1 L', 1, 350, 280, 20, 20, 0, 200, 1, 'N', 'Y', 'Y', 'R',
   'S', 'Y', 'depot1', '', 'N', 'sup1', '1', 'V'),
  ('HC10002', 10002, 'Amla Powder', 'Amla Powder 500 g', 1, 200, 160, 10, 10, 0, 110, 0.5, 'N', 'Y', 'Y', 'R',
   'S', 'Y', 'depot1', '', 'N', 'sup1', '2', 'V'),
  ('HC10003', 10003, 'Herbal Tea', 'Herbal Tea 100 g', 1, 120, 96, 5, 5, 0, 60, 0.1, 'N', 'Y', 'Y', 'R',
   'S', 'Y', 'depot1', '', 'N', 'sup1', '3', 'V'),
  ('HC20001', 20001, 'Neem Soap', 'Neem Soap 75 g', 1, 40, 32, 2, 2, 0, 20, 0.075, 'N', 'Y', 'Y', 'S',
   'S', 'Y', 'depot1', '', 'N', 'sup1', '4', 'V'),
  ('HC20002', 20002, 'Tulsi Drops', 'Tulsi Drops 30 ml', 1, 150, 120, 8, 8, 0, 70, 0.03, 'N', 'Y', 'Y', 'S',
   'S', 'Y', 'depot1', '', 'N', 'sup1', '5', 'V');
INSERT INTO M_TaxMaster (ProdCode, ProdName, StateCode, VatTax, CstTax, WithCForm, STax, AValue, ActiveStatus,
  Company, Remarks) VALUES
  ('HC10001', 'Aloe Vera Juice', 1, 5, 2, 2, 0, 0, 'Y', 'R', ''),
  ('HC10002', 'Amla Powder', 1, 5, 2, 2, 0, 0, 'Y', 'R', ''),
  ('HC10003', 'Herbal Tea', 1, 12.5, 2, 2, 0, 0, 'Y', 'R', ''),
  ('HC20001', 'Neem Soap', 1, 12.5, 2, 2, 0, 0, 'Y', 'S', ''),
  ('HC20002', 'Tulsi Drops', 1, 5, 2, 2, 0, 0, 'Y', 'S', '');
INSERT INTO M_BatchMaster (ProdId, BatchNo, SupplierCode, BatchBy, MfgDate, ExpDate, IsExpired, Mrp, Costing, Tax,
  Dp, Bv, Remarks, Company, ActiveStatus) VALUES
  ('HC10001', 'B001', 'sup1', 'depot1', '2024-04-01', '2026-03-31', 'N', 350, 200, 5, 280, 20, '', 'R', 'Y'),
  ('HC10002', 'B001', 'sup1', 'depot1', '2024-04-01', '2026-03-31', 'N', 200, 110, 5, 160, 10, '', 'R', 'Y'),
  ('HC10003', 'B001', 'sup1', 'depot1', '2024-04-01', '2026-03-31', 'N', 120, 60, 12.5, 96, 5, '', 'R', 'Y'),
  ('HC20001', 'B001', 'sup1', 'depot1', '2024-04-01', '2026-03-31', 'N', 40, 20, 12.5, 32, 2, '', 'S', 'Y'),
  ('HC20002', 'B001', 'sup1', 'depot1', '2024-04-01', '2026-03-31', 'N', 150, 70, 5, 120, 8, '', 'S', 'Y');
INSERT INTO Im_CurrentStock (SupplierCode, RefNo, StockDate, FCode, ProdId, BatchCode, Qty, SType, Remarks,
  ActiveStatus) VALUES
  ('sup1', 'OPENING', '2024-04-01', 'depot1', 'HC10001', 'B001', 1000, 'O', 'Opening Stock', 'Y'),
  ('sup1', 'OPENING', '2024-04-01', 'depot1', 'HC10002', 'B001', 1000, 'O', 'Opening Stock', 'Y'),
  ('sup1', 'OPENING', '2024-04-01', 'depot1', 'HC10003', 'B001', 1000, 'O', 'Opening Stock', 'Y'),
  ('sup1', 'OPENING', '2024-04-01', 'depot1', 'HC20001', 'B001', 1000, 'O', 'Opening Stock', 'Y'),
  ('sup1', 'OPENING', '2024-04-01', 'depot1', 'HC20002', 'B001', 1000, 'O', 'Opening Stock', 'Y');

INSERT INTO M_OfferType (OfferId, OfferType) VALUES (1, 'TimePeriod'), (2, 'TillStockEnd');
INSERT INTO M_OfferProductType (OpId, OfferProductType) VALUES (1, 'With Batch Product'), (2, 'Without Batch Product');

INSERT INTO M_PaymodeMaster (PId, PayMode) VALUES
  (1, 'Cash'), (2, 'Cheque'), (3, 'NEFT/RTGS'), (4, 'Card'), (5, 'Demand Draft');
INSERT INTO M_CompanyMaster (CompName, CompAdd, CompCstNo, CompCIN) VALUES
  ('VelraTec Retail Ltd', '1 Station Road, Jaipur 302001', '8100000000', 'U00000RJ2024PLC000001');
INSERT INTO M_SmsInfo (ClientId, UserId, Passw, IsSend, URL, ActiveStatus) VALUES
  ('1', 'sms', 'sms', 'Y', 'http://127.0.0.1:8765/sms/send.aspx?mobile=<rqmbl>&msg=<rqsms>', 'Y');

INSERT INTO MstDist (IdNo, FormNo, MemName, Passwd, KitId, MobileNo, StateId, Address1) VALUES
  ('1001', 1001, 'Test Member', 'pass1', 1, '9000000101', 1, '10 Park Street, Jaipur');
INSERT INTO M_MemberMaster (FormNo, IdNo) VALUES (1001, '1001');
INSERT INTO M_CouponSalesDetail (SessId, FormNo, Amount, RefNo, BillDate, FCode, FType, Remarks, RecTimeStamp, AType)
  VALUES (1, 1001, 500, 'OPENING', '2024-04-01', 'depot1', 'M', 'Opening E-money', '2024-04-01', 'E');
