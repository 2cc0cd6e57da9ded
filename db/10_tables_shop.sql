-- Tables and views of the shop (007_soldaroshop) that its sale, cash, check and express-service
-- classes read and write. Author/Created/GUID columns get defaults.
USE de;

ALTER TABLE Goods
  ADD COLUMN IF NOT EXISTS tvEd INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvWeight DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvWidth DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvHeight DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvDepth DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvIsLarge BOOLEAN NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvIsGlass BOOLEAN NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvLocked BOOLEAN NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvMinEnd DOUBLE NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvImgStatus INT NOT NULL DEFAULT 0,
  ADD COLUMN IF NOT EXISTS tvClass CHAR(36) NULL,
  ADD COLUMN IF NOT EXISTS tvCountryCode VARCHAR(16) NULL,
  ADD COLUMN IF NOT EXISTS tvCountryName VARCHAR(128) NULL,
  ADD COLUMN IF NOT EXISTS tvCustomDeclaration VARCHAR(128) NULL,
  ADD COLUMN IF NOT EXISTS tvManufacturer VARCHAR(128) NULL,
  ADD COLUMN IF NOT EXISTS tvEx LONGTEXT NULL;

CREATE TABLE IF NOT EXISTS DynamicCollections (
  dscScope INT NOT NULL,
  dscKey VARCHAR(64) NOT NULL,
  dscName VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (dscScope, dscKey));
ALTER TABLE DynamicCollections ADD COLUMN IF NOT EXISTS dscEx LONGTEXT NULL;

CREATE TABLE IF NOT EXISTS Orders (
  ordID INT AUTO_INCREMENT PRIMARY KEY,
  ordGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  ordDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  ordType INT NOT NULL DEFAULT 0,
  ordContract INT NOT NULL DEFAULT 0,
  ordClient INT NOT NULL DEFAULT 0,
  ordGetter INT NOT NULL DEFAULT 0,
  ordCard INT NOT NULL DEFAULT 0,
  ordCar INT NOT NULL DEFAULT 0,
  ordDevision INT NOT NULL DEFAULT 0,
  ordComment TEXT NOT NULL DEFAULT '',
  ordCompleted DATETIME NULL,
  ordCompleteUser VARCHAR(128) NULL,
  ordFirstComplete DATETIME NULL,
  ordLockLevel INT NOT NULL DEFAULT 0,
  ordIncluded INT NULL,
  ordIncludedSumm DOUBLE NOT NULL DEFAULT 0,
  ordSumm DOUBLE NOT NULL DEFAULT 0,
  ordDeleted DATETIME NULL,
  ordDeleter VARCHAR(128) NULL,
  ordReserved DATETIME NULL,
  ordProtected BOOLEAN NOT NULL DEFAULT 0,
  ordSaveVersion INT NOT NULL DEFAULT 0,
  ordEx LONGTEXT NOT NULL DEFAULT '<data />',
  ordAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  ordCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (ordGUID), KEY (ordContract), KEY (ordIncluded));

CREATE TABLE IF NOT EXISTS OrderEntry (
  oreID INT AUTO_INCREMENT PRIMARY KEY,
  oreGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  oreOrder INT NOT NULL,
  oreCode INT NOT NULL DEFAULT 0,
  oreArt VARCHAR(128) NOT NULL DEFAULT '',
  oreName VARCHAR(500) NOT NULL DEFAULT '',
  oreCount DOUBLE NOT NULL DEFAULT 0,
  orePrice DOUBLE NOT NULL DEFAULT 0,
  oreNaturalLowPrice DOUBLE NULL,
  oreSalePrice DOUBLE NOT NULL DEFAULT 0,
  orePayPrice DOUBLE NOT NULL DEFAULT 0,
  oreDiscountedPrice DOUBLE NOT NULL DEFAULT 0,
  orePayCoeficent DOUBLE NOT NULL DEFAULT 1,
  oreDiscount DOUBLE NOT NULL DEFAULT 0,
  oreBonuses DOUBLE NOT NULL DEFAULT 0,
  oreSerial VARCHAR(255) NOT NULL DEFAULT '',
  oreLocked BOOLEAN NOT NULL DEFAULT 0,
  oreLockedBy VARCHAR(128) NULL,
  oreDevision INT NOT NULL DEFAULT 0,
  oreWho VARCHAR(128) NOT NULL DEFAULT '',
  oreVisible BOOLEAN NOT NULL DEFAULT 1,
  orePrintVisible BOOLEAN NOT NULL DEFAULT 1,
  oreWHMove BOOLEAN NOT NULL DEFAULT 1,
  oreEx LONGTEXT NOT NULL DEFAULT '<data />',
  oreComment TEXT NOT NULL DEFAULT '',
  oreNalog DOUBLE NOT NULL DEFAULT 0,
  oreEd INT NOT NULL DEFAULT 0,
  oreEntryType INT NOT NULL DEFAULT 0,
  oreCountryCode VARCHAR(16) NOT NULL DEFAULT '',
  oreCountryName VARCHAR(128) NOT NULL DEFAULT '',
  oreCustomDeclaration VARCHAR(128) NOT NULL DEFAULT '',
  oreMarkID INT NOT NULL DEFAULT 0,
  oreBrand INT NOT NULL DEFAULT 0,
  oreAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  oreAdded DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (oreOrder));

CREATE TABLE IF NOT EXISTS OrderDiscounts (
  ordisID INT AUTO_INCREMENT PRIMARY KEY,
  ordisGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  ordisLink CHAR(36) NULL,
  ordisOrder INT NOT NULL DEFAULT 0,
  ordisType INT NOT NULL DEFAULT 0,
  ordisDescription TEXT NOT NULL DEFAULT '',
  ordisLocked BOOLEAN NOT NULL DEFAULT 0,
  ordisEntry INT NOT NULL DEFAULT 0,
  ordisSum DOUBLE NOT NULL DEFAULT 0,
  ordisDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  ordisDevision INT NOT NULL DEFAULT 0,
  ordisAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  ordisEx LONGTEXT NOT NULL DEFAULT '<data />',
  KEY (ordisOrder));

CREATE TABLE IF NOT EXISTS OrderDiscountsEntrys (
  odeID INT AUTO_INCREMENT PRIMARY KEY,
  odeGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  odeLink CHAR(36) NULL,
  odeParent INT NOT NULL DEFAULT 0,
  odeEntry INT NOT NULL DEFAULT 0,
  odeSum DOUBLE NOT NULL DEFAULT 0,
  odeComment TEXT NOT NULL DEFAULT '',
  odeEx LONGTEXT NOT NULL DEFAULT '<data />',
  KEY (odeEntry));

CREATE TABLE IF NOT EXISTS CashOutputs (
  outID INT AUTO_INCREMENT PRIMARY KEY,
  outGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  outType INT NOT NULL DEFAULT 0,
  outSumm DOUBLE NOT NULL DEFAULT 0,
  outComment TEXT NOT NULL DEFAULT '',
  outContract INT NOT NULL DEFAULT 0,
  outDevision INT NOT NULL DEFAULT 0,
  outCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  outApply DATETIME NULL,
  outApplyer VARCHAR(128) NULL,
  outLink CHAR(36) NULL,
  outLocked BOOLEAN NOT NULL DEFAULT 0,
  outKKM INT NOT NULL DEFAULT 0,
  outDDS INT NOT NULL DEFAULT 0,
  outIncassation INT NULL,
  outEx LONGTEXT NOT NULL DEFAULT '<data />',
  outAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)));

CREATE TABLE IF NOT EXISTS CashIncassation (
  incID INT AUTO_INCREMENT PRIMARY KEY,
  incCreateDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  incAuthor VARCHAR(128) NOT NULL DEFAULT '',
  incDevision INT NOT NULL DEFAULT 0,
  incSumm DOUBLE NOT NULL DEFAULT 0,
  incSafeID VARCHAR(64) NOT NULL DEFAULT '',
  incApplyed DATETIME NULL,
  incApplyer VARCHAR(128) NULL,
  incApplySumm DOUBLE NOT NULL DEFAULT 0,
  incEx LONGTEXT NOT NULL DEFAULT '<data />');
-- Вернуть in the cash journal (frmCashOutputs) clears outApply by itself; as the operation's UnAccept does
-- (CashOutputs.SetAccepted), its money movement goes with the mark.
DELIMITER //
CREATE TRIGGER IF NOT EXISTS CashOutputs_unapply AFTER UPDATE ON CashOutputs FOR EACH ROW
IF OLD.outApply IS NOT NULL AND NEW.outApply IS NULL THEN
  DELETE FROM MoneyIO WHERE pioLink = NEW.outGUID;
  DELETE FROM MoneyIOInternal WHERE iioLink = NEW.outGUID;
END IF//
DELIMITER ;
-- Cancelling a cash collection (frmKKMIncash) deletes only its row; its operations are freed for the next one.
CREATE TRIGGER IF NOT EXISTS CashIncassation_cancel AFTER DELETE ON CashIncassation FOR EACH ROW
  UPDATE CashOutputs SET outIncassation = NULL WHERE outIncassation = OLD.incID;

CREATE TABLE IF NOT EXISTS WareCheck (
  wchID INT AUTO_INCREMENT PRIMARY KEY,
  wchGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wchDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  wchSource INT NOT NULL DEFAULT 0,
  wchWarehouse INT NOT NULL DEFAULT 0,
  wchDevision INT NOT NULL DEFAULT 0,
  wchClosed DATETIME NULL,
  wchFirstClose DATETIME NULL,
  wchCloser VARCHAR(128) NULL,
  wchReady DATETIME NULL,
  wchReadyUser VARCHAR(128) NULL,
  wchDifferents INT NOT NULL DEFAULT 0,
  wchComment TEXT NOT NULL DEFAULT '',
  wchAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (wchSource));

CREATE TABLE IF NOT EXISTS WareCheckEntry (
  wceID INT AUTO_INCREMENT PRIMARY KEY,
  wceGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  wceDocument INT NOT NULL,
  wceCode INT NOT NULL DEFAULT 0,
  wceName VARCHAR(500) NOT NULL DEFAULT '',
  wceCount DOUBLE NOT NULL DEFAULT 0,
  wceDevision INT NULL,
  wceToReturn DOUBLE NOT NULL DEFAULT 0,
  wceLink INT NOT NULL DEFAULT 0,
  wceHidden BOOLEAN NOT NULL DEFAULT 0,
  wceComment TEXT NOT NULL DEFAULT '',
  KEY (wceDocument));

CREATE TABLE IF NOT EXISTS QuickServices (
  qsID INT AUTO_INCREMENT PRIMARY KEY,
  qsOrder INT NOT NULL,
  qsDevision INT NOT NULL DEFAULT 0,
  qsPartner INT NOT NULL DEFAULT 0,
  qsPIN INT NOT NULL DEFAULT 0,
  qsCarRun INT NOT NULL DEFAULT 0,
  qsWorker INT NOT NULL DEFAULT 0,
  qsCompleted DATETIME NULL,
  qsDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  KEY (qsOrder));

CREATE TABLE IF NOT EXISTS QuickServiceEntrys (
  qseID INT AUTO_INCREMENT PRIMARY KEY,
  qseService INT NOT NULL,
  qseWork INT NOT NULL,
  qseWorker INT NOT NULL DEFAULT 0,
  qseDiscard DATETIME NULL,
  qseDiscardReason TEXT NULL,
  KEY (qseService));

CREATE TABLE IF NOT EXISTS QuickServiceWorks (
  qswID INT AUTO_INCREMENT PRIMARY KEY,
  qswTitle VARCHAR(255) NOT NULL DEFAULT '',
  qswDuration INT NOT NULL DEFAULT 0,
  qswFilter VARCHAR(500) NOT NULL DEFAULT '');

CREATE TABLE IF NOT EXISTS QuickServicePartners (
  qspID INT AUTO_INCREMENT PRIMARY KEY,
  qspTitle VARCHAR(255) NOT NULL DEFAULT '',
  qspName VARCHAR(255) NOT NULL DEFAULT '',
  qspOGRN VARCHAR(32) NOT NULL DEFAULT '',
  qspAddress VARCHAR(500) NOT NULL DEFAULT '',
  qspPhone VARCHAR(64) NOT NULL DEFAULT '',
  qspEmail VARCHAR(255) NOT NULL DEFAULT '',
  qspSite VARCHAR(255) NOT NULL DEFAULT '',
  qspActive BOOLEAN NOT NULL DEFAULT 1,
  qspContract INT NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS QuickServicePartnerWorks (
  qspwPartner INT NOT NULL,
  qspwWork INT NOT NULL,
  PRIMARY KEY (qspwPartner, qspwWork));

CREATE TABLE IF NOT EXISTS QuickWorksWorkers (
  qwrkID INT AUTO_INCREMENT PRIMARY KEY,
  qwrkOrderEntry INT NOT NULL,
  qwrkWorker VARCHAR(128) NOT NULL);

CREATE TABLE IF NOT EXISTS GoodPresentCards (
  gpcID INT AUTO_INCREMENT PRIMARY KEY,
  gpcGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  gpcSalePrice DOUBLE NOT NULL DEFAULT 0,
  gpcSaled DATETIME NULL,
  gpcSaledDevision INT NULL,
  gpcSaledOrder INT NULL,
  gpcReturned DATETIME NULL,
  gpcReturnedDevision INT NULL,
  gpcReturnedOrder INT NULL);

CREATE TABLE IF NOT EXISTS Towns (
  townID INT AUTO_INCREMENT PRIMARY KEY,
  townTitle VARCHAR(255) NOT NULL DEFAULT '');

CREATE TABLE IF NOT EXISTS AutoSettingsGroup (
  asgID INT AUTO_INCREMENT PRIMARY KEY,
  asgTitle VARCHAR(255) NOT NULL DEFAULT '',
  asgScope INT NOT NULL DEFAULT 0,
  asgPosition INT NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS AutoSettingsParams (
  aspID INT AUTO_INCREMENT PRIMARY KEY,
  aspGroup INT NOT NULL,
  aspTitle VARCHAR(255) NOT NULL DEFAULT '',
  aspPosition INT NOT NULL DEFAULT 0);

CREATE TABLE IF NOT EXISTS AutoSettingsValues (
  asvID INT AUTO_INCREMENT PRIMARY KEY,
  asvParam INT NOT NULL,
  asvComplectation INT NOT NULL,
  asvValueString VARCHAR(500) NOT NULL DEFAULT '',
  KEY (asvComplectation));

CREATE TABLE IF NOT EXISTS AutoColorPrices (
  acpModel INT NOT NULL,
  acpColor INT NOT NULL,
  acpPrice DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (acpModel, acpColor));

CREATE TABLE IF NOT EXISTS WareIO (
  wioID INT AUTO_INCREMENT PRIMARY KEY,
  wioLink CHAR(36) NULL,
  wioDirectLink CHAR(36) NULL,
  wioDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  wioGood INT NOT NULL,
  wioCount DOUBLE NOT NULL DEFAULT 0,
  wioDevision INT NOT NULL DEFAULT 0,
  wioPrice DOUBLE NOT NULL DEFAULT 0,
  wioActive BOOLEAN NOT NULL DEFAULT 1,
  wioLock BOOLEAN NOT NULL DEFAULT 0,
  wioSource INT NOT NULL DEFAULT 0,
  wioComment TEXT NOT NULL DEFAULT '',
  wioAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (wioGood, wioDevision), KEY (wioLink));

CREATE TABLE IF NOT EXISTS Nalog (
  nlgID INT AUTO_INCREMENT PRIMARY KEY,
  nlgGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  nlgTitle VARCHAR(255) NOT NULL DEFAULT '',
  nlgValue DOUBLE NOT NULL DEFAULT 0,
  nlgCalc BOOLEAN NOT NULL DEFAULT 0,
  nlgKKM INT NOT NULL DEFAULT 0,
  nlgActive BOOLEAN NOT NULL DEFAULT 1);

CREATE TABLE IF NOT EXISTS MoneyIO (
  pioID INT AUTO_INCREMENT PRIMARY KEY,
  pioGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  pioDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  pioPayDate DATETIME NULL,
  pioLink CHAR(36) NULL,
  pioContract INT NOT NULL DEFAULT 0,
  pioSum DOUBLE NOT NULL DEFAULT 0,
  pioDevision INT NOT NULL DEFAULT 0,
  pioType INT NOT NULL DEFAULT 0,
  pioDescription TEXT NOT NULL DEFAULT '',
  pioEx LONGTEXT NOT NULL DEFAULT '<data />',
  pioIsInput BOOLEAN NOT NULL DEFAULT 0,
  pioState INT NOT NULL DEFAULT 0,
  pioManual BOOLEAN NOT NULL DEFAULT 0,
  pioLock INT NOT NULL DEFAULT 0,
  pioAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  pioCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  pioEdited DATETIME NULL, pioEditor VARCHAR(128) NULL,
  KEY (pioLink), KEY (pioContract));

-- A contract's internal money moves (MoneyIOInternal.vb), posted beside MoneyIO.
CREATE TABLE IF NOT EXISTS MoneyIOInternal (
  iioID INT AUTO_INCREMENT PRIMARY KEY,
  iioGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  iioDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  iioLink CHAR(36) NULL,
  iioContract INT NOT NULL DEFAULT 0,
  iioSumm DOUBLE NOT NULL DEFAULT 0,
  iioDevision INT NOT NULL DEFAULT 0,
  iioManual BOOLEAN NOT NULL DEFAULT 0,
  iioDescription TEXT NOT NULL DEFAULT '',
  iioEx LONGTEXT NOT NULL DEFAULT '<data />',
  iioCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  iioAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (iioLink), KEY (iioContract));

-- The change history of documents (006 HistoryActions), written by the shop's postings.
CREATE TABLE IF NOT EXISTS History (
  histID INT AUTO_INCREMENT PRIMARY KEY,
  histLink CHAR(36) NOT NULL,
  histType INT NOT NULL DEFAULT 0,
  histMark INT NOT NULL DEFAULT 0,
  histDevision INT NOT NULL DEFAULT 0,
  histDescription VARCHAR(1000) NOT NULL DEFAULT '',
  histDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  histAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (histLink));

-- Additional goods offered with a good: added by hand, and the offers asked to be removed.
CREATE TABLE IF NOT EXISTS GoodsAdditional (
  gadAddedID INT NOT NULL,
  gadForID INT NOT NULL,
  gadAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  gadCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (gadAddedID, gadForID));

CREATE TABLE IF NOT EXISTS GoodsAdditionalRemoved (
  garID INT AUTO_INCREMENT PRIMARY KEY,
  garRemovedID INT NOT NULL,
  garForID INT NOT NULL,
  garWarehouse INT NOT NULL DEFAULT 0,
  garAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)));

-- How a sale's offers were used, one count per kind and sale: 0 searches that offered goods, 1 clicks, 2 goods taken (ctrlAdditionalGoods).
CREATE TABLE IF NOT EXISTS GoodsAdditionalStatistic (
  dastType INT NOT NULL,
  dastOrder INT NOT NULL,
  dastCount INT NOT NULL DEFAULT 0,
  dastDevision INT NOT NULL DEFAULT 0,
  PRIMARY KEY (dastType, dastOrder));

-- Clients (client.vb) and their check state (ctrlClientCheckStatus).
CREATE TABLE IF NOT EXISTS Clients (
  clID INT AUTO_INCREMENT PRIMARY KEY,
  clGlobalID CHAR(36) NOT NULL DEFAULT (UUID()),
  clType INT NOT NULL DEFAULT 0,
  clName VARCHAR(255) NOT NULL DEFAULT '',
  clFullName VARCHAR(500) NOT NULL DEFAULT '',
  clAddress VARCHAR(500) NOT NULL DEFAULT '',
  clComment TEXT NOT NULL DEFAULT '',
  clActive BOOLEAN NOT NULL DEFAULT 1,
  clVisible BOOLEAN NOT NULL DEFAULT 1,
  clINN VARCHAR(16) NOT NULL DEFAULT '',
  clKPP VARCHAR(16) NOT NULL DEFAULT '',
  clOKPO VARCHAR(16) NOT NULL DEFAULT '',
  clOGRN VARCHAR(16) NOT NULL DEFAULT '',
  clFirm INT NOT NULL DEFAULT 0,
  clRegDate DATETIME NULL,
  clPhone VARCHAR(64) NOT NULL DEFAULT '',
  clPhoneChecked DATETIME NULL,
  clSex INT NOT NULL DEFAULT 0,
  clBirth DATETIME NULL,
  clCheckExclude BOOLEAN NOT NULL DEFAULT 0,
  clChecked DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  clCheckProblem BOOLEAN NOT NULL DEFAULT 0,
  clCheckResult INT NOT NULL DEFAULT 0,
  clWebPrices INT NOT NULL DEFAULT 0,
  clWebCredit DOUBLE NOT NULL DEFAULT 0,
  clEx LONGTEXT NOT NULL DEFAULT '<data />',
  clRegistred DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  clAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (clPhone), KEY (clINN));

-- Fiscal registers (Cash.vb) and the divisions each serves (frmKKM).
CREATE TABLE IF NOT EXISTS Cash (
  kkmID INT AUTO_INCREMENT PRIMARY KEY,
  kkmGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  kkmFirm INT NOT NULL DEFAULT 0,
  kkmTitle VARCHAR(255) NOT NULL DEFAULT '',
  kkmModel VARCHAR(255) NOT NULL DEFAULT '',
  kkmEntryPoint VARCHAR(255) NOT NULL DEFAULT '',
  kkmIsFiscal BOOLEAN NOT NULL DEFAULT 1,
  kkmIsActive BOOLEAN NOT NULL DEFAULT 1,
  kkmIsOnline BOOLEAN NOT NULL DEFAULT 0,
  kkmSerial VARCHAR(64) NOT NULL DEFAULT '',
  kkmAddress VARCHAR(500) NOT NULL DEFAULT '',
  kkmManager VARCHAR(128) NOT NULL DEFAULT '');
CREATE TABLE IF NOT EXISTS CashLinks (
  cshlID INT AUTO_INCREMENT PRIMARY KEY,
  cshlCash INT NOT NULL,
  cshlDev INT NOT NULL,
  KEY (cshlCash));

-- Goods of a sale handed out in another division (OrdersRemoteQueue.vb); remStatus 0 waiting,
-- 1 taken, 2 handed out.
CREATE TABLE IF NOT EXISTS OrdersRemoteQueue (
  remID INT AUTO_INCREMENT PRIMARY KEY,
  remGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  remLink INT NOT NULL,
  remCount DOUBLE NOT NULL DEFAULT 0,
  remStatus INT NOT NULL DEFAULT 0,
  remStatusDate DATETIME NULL,
  remStatusAuthor VARCHAR(128) NULL,
  remAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (remLink));

-- Payouts to express-service partners (QuickServicePays.vb, QuickServicePaysEntrys.vb).
CREATE TABLE IF NOT EXISTS QuickServicePays (
  qspyID INT AUTO_INCREMENT PRIMARY KEY,
  qspyGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  qspyLink CHAR(36) NULL,
  qspyPartner INT NOT NULL DEFAULT 0,
  qspyDevision INT NOT NULL DEFAULT 0,
  qspyContract INT NOT NULL DEFAULT 0,
  qspyDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  qspyAccepted DATETIME NULL,
  qspyAcceptor VARCHAR(128) NULL,
  qspyComment TEXT NOT NULL DEFAULT '',
  qspyEx LONGTEXT NOT NULL DEFAULT '<data />',
  qspyAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)));
CREATE TABLE IF NOT EXISTS QuickServicePaysEntrys (
  qspeID INT AUTO_INCREMENT PRIMARY KEY,
  qspeGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  qspeLink CHAR(36) NULL,
  qspeDocument INT NOT NULL DEFAULT 0,
  qspeServiceID INT NOT NULL DEFAULT 0,
  qspeSum DOUBLE NOT NULL DEFAULT 0,
  qspeComment TEXT NOT NULL DEFAULT '',
  qspeEx LONGTEXT NOT NULL DEFAULT '<data />',
  qspeCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  qspeAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (qspeDocument));

-- Bonus percents of a card setting (pos frmCardSetting) per contract and goods type, read by the
-- shop's sales (BonusHelper).
-- Documents printed for sales (OrderDocument.vb) and the sales each covers (OrderDocumentLink.vb).
CREATE TABLE IF NOT EXISTS OrderDocuments (
  oddID INT AUTO_INCREMENT PRIMARY KEY,
  oddGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  oddType INT NOT NULL DEFAULT 0,
  oddScope INT NOT NULL DEFAULT 0,
  oddBranding INT NOT NULL DEFAULT 0,
  oddDevision VARCHAR(255) NOT NULL DEFAULT '',
  oddNumber INT NOT NULL DEFAULT 0,
  oddDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  oddContract INT NOT NULL DEFAULT 0,
  oddRS INT NOT NULL DEFAULT 0,
  oddOutputed DATETIME NULL,
  oddOutputUser VARCHAR(128) NULL,
  oddScanLink VARCHAR(500) NULL,
  oddReturned DATETIME NULL,
  oddReturnedAuthor VARCHAR(128) NULL,
  oddAccepted DATETIME NULL,
  oddAcceptor VARCHAR(128) NULL,
  oddAcceptResult TEXT NULL,
  oddVersion INT NOT NULL DEFAULT 0,
  oddEx LONGTEXT NOT NULL DEFAULT '<data />',
  oddCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  oddAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (oddContract), KEY (oddScope, oddNumber));
CREATE TABLE IF NOT EXISTS OrderDocumentLinks (
  odlID INT AUTO_INCREMENT PRIMARY KEY,
  odlDocument INT NOT NULL,
  odlOrder INT NOT NULL,
  odlTitle VARCHAR(500) NOT NULL DEFAULT '',
  odlEx LONGTEXT NOT NULL DEFAULT '<data />',
  odlCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  odlUser VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  KEY (odlOrder), FOREIGN KEY (odlDocument) REFERENCES OrderDocuments (oddID) ON DELETE CASCADE);

-- Car makes of the showroom (AutoMarks.vb); read at each logon for the per-make rights.
CREATE TABLE IF NOT EXISTS AutoMarks (
  amkID INT AUTO_INCREMENT PRIMARY KEY,
  amkGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  amkTitle VARCHAR(255) NOT NULL DEFAULT '',
  amkActive BOOLEAN NOT NULL DEFAULT 1,
  amkVINdata VARCHAR(500) NOT NULL DEFAULT '');

-- Payments taken through a fiscal register, with the receipt's fiscal data (CashRecords.vb).
CREATE TABLE IF NOT EXISTS CashRecords (
  cshID INT AUTO_INCREMENT PRIMARY KEY,
  cshGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  cshLink CHAR(36) NULL,
  cshCash INT NOT NULL DEFAULT 0,
  cshDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  cshUser VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  cshComment VARCHAR(500) NOT NULL DEFAULT '',
  cshType INT NOT NULL DEFAULT 0,
  cshSumm DOUBLE NOT NULL DEFAULT 0,
  cshEx LONGTEXT NOT NULL DEFAULT '<data />',
  cshOnline BOOLEAN NOT NULL DEFAULT 0,
  cshSession INT NULL,
  cshClosedSession BOOLEAN NULL,
  cshDocNumber INT NULL,
  cshDocNumberAll INT NULL,
  cshFP VARCHAR(64) NULL,
  cshKKT VARCHAR(64) NULL,
  cshSign VARCHAR(64) NULL,
  INDEX (cshLink));

-- A firm's tax rates by period and goods type (the firm card's tax tab).
CREATE TABLE IF NOT EXISTS OrganisationNalog (
  nalID INT AUTO_INCREMENT PRIMARY KEY,
  nalFirm INT NOT NULL DEFAULT 0,
  nalBegin DATETIME NOT NULL,
  nalEnd DATETIME NOT NULL,
  nalNalog DOUBLE NULL,
  nalGoodType INT NULL,
  nalCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  nalAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)));

-- A contract's contact persons (ContractContacts.vb; the contract card's Контакты tab).
CREATE TABLE IF NOT EXISTS ContractContacts (
  cctID INT AUTO_INCREMENT PRIMARY KEY,
  cctGUID CHAR(36) NOT NULL DEFAULT (UUID()),
  cctContract INT NOT NULL DEFAULT 0,
  cctIndex INT NOT NULL DEFAULT 0,
  cctFIO VARCHAR(255) NOT NULL DEFAULT '',
  cctDolgn VARCHAR(255) NOT NULL DEFAULT '',
  cctPhone VARCHAR(64) NOT NULL DEFAULT '',
  cctMobile VARCHAR(64) NOT NULL DEFAULT '',
  cctEmail VARCHAR(255) NOT NULL DEFAULT '',
  cctType INT NOT NULL DEFAULT 0,
  cctComment VARCHAR(1000) NOT NULL DEFAULT '',
  cctEx LONGTEXT NOT NULL DEFAULT '<data />',
  cctCreated DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  cctAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)),
  cctActive BOOLEAN NOT NULL DEFAULT 1,
  KEY (cctContract));

-- The divisions a firm's account is used in (frmRS, the account card's Применение tab; frmFirms).
CREATE TABLE IF NOT EXISTS OrganisationRSLink (
  orslID INT AUTO_INCREMENT PRIMARY KEY,
  orslRS INT NOT NULL,
  orslDev INT NOT NULL,
  KEY (orslRS));

-- A client's powers of attorney (Authority.vb; frmClientAuthprity), closed by the TORG-12 they are used for.
CREATE TABLE IF NOT EXISTS Authority (
  autID INT AUTO_INCREMENT PRIMARY KEY, autGUID CHAR(36) NOT NULL DEFAULT (UUID()), autContract INT NOT NULL DEFAULT 0,
  autDocumentLink INT NULL, autExternalNumber VARCHAR(64) NOT NULL DEFAULT '', autDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  autTill DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP, autContactID INT NULL, autContact VARCHAR(255) NOT NULL DEFAULT '',
  autDolgn VARCHAR(255) NOT NULL DEFAULT '', autPhone VARCHAR(64) NOT NULL DEFAULT '', autEx LONGTEXT NOT NULL DEFAULT '<data />',
  autAutoClose BOOLEAN NOT NULL DEFAULT 0, autType INT NOT NULL DEFAULT 0, KEY (autContract));

-- The contracts a reconciliation act covers (frmClientCompareActWizard; frmContracts lists a contract's acts).
CREATE TABLE IF NOT EXISTS ClientCompareActEntry (
  cceID INT AUTO_INCREMENT PRIMARY KEY, cceAct INT NOT NULL, cceContract INT NOT NULL, KEY (cceAct), KEY (cceContract));

-- A bank's credit programmes on its credit contract (CreditPrograms.vb), and an insurer's programmes on its
-- contract (InsurancePrograms.vb); either may name in its Ex the bonus account (bonuscontract) its commission goes to.
CREATE TABLE IF NOT EXISTS CreditPrograms (
  crpID INT AUTO_INCREMENT PRIMARY KEY, crpContract INT NOT NULL DEFAULT 0, crpTitle VARCHAR(255) NOT NULL DEFAULT '',
  crpMinPercent DOUBLE NOT NULL DEFAULT 0, crpMaxSumm DOUBLE NOT NULL DEFAULT 0, crpComission DOUBLE NOT NULL DEFAULT 0,
  crpBegin DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP, crpEnd DATETIME NULL, crpPaymentOffset INT NOT NULL DEFAULT 0,
  crpPayDirect BOOLEAN NOT NULL DEFAULT 0, crpScope INT NOT NULL DEFAULT 0, crpEx LONGTEXT NOT NULL DEFAULT '<data />',
  KEY (crpContract));
CREATE TABLE IF NOT EXISTS InsurancePrograms (
  insID INT AUTO_INCREMENT PRIMARY KEY, insGUID CHAR(36) NOT NULL DEFAULT (UUID()), insContract INT NOT NULL DEFAULT 0,
  insTitle VARCHAR(255) NOT NULL DEFAULT '', insBegin DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP, insTill DATETIME NULL,
  insType INT NOT NULL DEFAULT 0, insEx LONGTEXT NOT NULL DEFAULT '<data />', KEY (insContract));

-- Units of measure (Edinica.vb), keyed by their OKEI code; a sale line's default unit is 796, "шт".
CREATE TABLE IF NOT EXISTS Edinica (edID INT AUTO_INCREMENT PRIMARY KEY, edName VARCHAR(64) NOT NULL DEFAULT '', edCode VARCHAR(16) NOT NULL DEFAULT '');
INSERT IGNORE INTO Edinica (edID, edName, edCode) VALUES (796, 'шт', '796');

-- Goods' markers (GoodMarkers): the goods browser filters by one, the Avito discount takes marker 18.
CREATE TABLE IF NOT EXISTS GoodMarkersAssign (
  gmaID INT AUTO_INCREMENT PRIMARY KEY, gmaGood INT NOT NULL, gmaMarker INT NOT NULL, KEY (gmaMarker, gmaGood));

-- A marked-down good's moves (GoodsDamagedIO.vb): counts in by hand, out by the sales that carry it (gdioLink the sale).
CREATE TABLE IF NOT EXISTS GoodsDamagedIO (
  gdioID INT AUTO_INCREMENT PRIMARY KEY, gdioGUID CHAR(36) NOT NULL DEFAULT (UUID()), gdioLink CHAR(36) NULL,
  gdioItem INT NOT NULL DEFAULT 0, gdioCount DOUBLE NOT NULL DEFAULT 0, gdioDevision INT NOT NULL DEFAULT 0,
  gdioAuthor VARCHAR(128) NOT NULL DEFAULT (SUBSTRING_INDEX(USER(), '@', 1)), gdioDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  gdioComment TEXT NOT NULL DEFAULT '', KEY (gdioItem), KEY (gdioLink));

-- The documents of individually kept goods, marked accepted when their warehouse document posts (GoodTypeIndividual).
CREATE TABLE IF NOT EXISTS outvoice.IndividualWareDocuments (
  iouID INT AUTO_INCREMENT PRIMARY KEY, iouLink CHAR(36) NOT NULL, iouAccepted DATETIME NULL, KEY (iouLink));
