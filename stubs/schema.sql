-- Database of the stand-in benchmarking server (stubs/server): its members, the hospices it
-- benchmarks, the result tables that the program reads, and the two database users.
CREATE DATABASE IF NOT EXISTS benchmark;
USE benchmark;
DROP TABLE IF EXISTS members, hospices, M24_0_0, M24_0_0HH, M24_0_0V, M24_0_0M;

CREATE TABLE members (
  cMVIID CHAR(4) PRIMARY KEY,
  cPassword VARCHAR(40) NOT NULL,
  dExpires DATE NOT NULL,
  cSpecialGroups VARCHAR(100) NOT NULL DEFAULT ','
);
INSERT INTO members VALUES
  ('H001', 'bench01', '2099-12-31', ',G1,G2,'),
  ('H002', 'bench02', '2020-06-30', ','),
  ('H003', 'pass&word 3', '2099-12-31', ','),
  ('DEMO', 'demo', '2099-12-31', ',');

-- One row a hospice, with the columns that the program's criteria name.
CREATE TABLE hospices (
  cMVIID CHAR(4) PRIMARY KEY,
  cRegion VARCHAR(20), cADCGroup VARCHAR(20), cState CHAR(2), cPrimaryArea VARCHAR(20) DEFAULT 'Urban',
  cSpare92 VARCHAR(40) DEFAULT '', fIPGIPPercent INT DEFAULT 5, cPalliativeCare VARCHAR(20) DEFAULT 'No',
  cOwnership VARCHAR(40), cNotForProfit VARCHAR(20), cSpare91 VARCHAR(20) DEFAULT 'No', fAccredited INT,
  cSpecialGroup VARCHAR(100) DEFAULT ',',
  cPharmacyVendor VARCHAR(40), cMedSupplyVen VARCHAR(40) DEFAULT '', cDMEVendor VARCHAR(40),
  cPatientSys VARCHAR(40), cAcctgSys VARCHAR(40) DEFAULT '', cDonorSys VARCHAR(40) DEFAULT '',
  cSpare94 VARCHAR(40) DEFAULT '', cSpare95 VARCHAR(40) DEFAULT '', cSpare96 VARCHAR(40) DEFAULT '',
  cExcelVersion VARCHAR(40) DEFAULT '', cSpare97 VARCHAR(40) DEFAULT '', cLocationName VARCHAR(40) DEFAULT '',
  cModelCare VARCHAR(40) DEFAULT '', cWindowsVersion VARCHAR(40) DEFAULT '', cUsing_F9 VARCHAR(40) DEFAULT '',
  cMAVersion VARCHAR(40) DEFAULT '', cOpenAccess VARCHAR(20) DEFAULT 'Not Open Access',
  cOnCallPractice VARCHAR(20) DEFAULT 'Mix', cPhysicianMix VARCHAR(20) DEFAULT '', cCancerMix VARCHAR(20) DEFAULT '',
  cFacilityTeam VARCHAR(20) DEFAULT 'No', cCCareServed VARCHAR(20) DEFAULT 'No', cMarketingIncentive VARCHAR(20) DEFAULT 'No',
  cUsingFieldDevices VARCHAR(20) DEFAULT '', cPCSystem VARCHAR(20) DEFAULT '', cSpare93 VARCHAR(20) DEFAULT '',
  fContractLabor INT DEFAULT 4, fNumberofDeaths INT DEFAULT 1,
  fADC DOUBLE, fLengthOfStay DOUBLE, fCostPerDay DOUBLE, fHHVisits DOUBLE, fHHCostPerVisit DOUBLE, fHospiceCount INT,
  fPharmacyRating DOUBLE, fDMERating DOUBLE, fPatientSysRating DOUBLE, fCount INT
);
INSERT INTO hospices (cMVIID, cRegion, cADCGroup, cState, cOwnership, cNotForProfit, fAccredited, cSpecialGroup,
  cPharmacyVendor, fPharmacyRating, cDMEVendor, fDMERating, cPatientSys, fPatientSysRating,
  fADC, fLengthOfStay, fCostPerDay, fHHVisits, fHHCostPerVisit, fHospiceCount, fCount) VALUES
  ('H001', 'East', '101-200', 'NY', 'Free-Standing', 'Not-For-Profit', 5, ',G1,', 'Acme Rx', 4.0, 'MedEquip', 3.5, 'CareSys', 4.5, 120, 70, 150, 10, 95, 1, 1),
  ('H002', 'West', '51-100', 'CA', 'Free-Standing', 'Not-For-Profit', 5, ',', 'Acme Rx', 3.0, 'HomeDME', 3.0, 'CareSys', 3.0, 75, 62, 142, 11, 101, 1, 1),
  ('H003', 'East', '51-100', 'NY', 'Free-Standing', 'Not-For-Profit', 5, ',G1,', 'Acme Rx', 3.5, 'MedEquip', 4.0, 'CareSys', 4.0, 80, 65, 140, 12, 90, 1, 1),
  ('H004', 'East', '101-200', 'PA', 'Investor-Owned', 'For-Profit', 5, ',', 'Best Rx', 4.5, 'HomeDME', 3.0, 'CareSys', 3.5, 150, 80, 160, 9, 100, 2, 2),
  ('H005', 'East', '101-200', 'NJ', 'Free-Standing', 'Not-For-Profit', 5, ',G1,G2,', 'Acme Rx', 2.5, 'MedEquip', 4.5, 'ChartPro', 4.0, 200, 90, 155, 11, 85, 1, 1),
  ('H006', 'East', '51-100', 'PA', 'Government', 'Not-For-Profit', 4, ',', 'Best Rx', 3.0, 'HomeDME', 3.5, 'ChartPro', 3.0, 60, 55, 130, 8, 110, 1, 1),
  ('H007', 'East', 'Over 300', 'NY', 'Free-Standing', 'Not-For-Profit', 2, ',G2,', 'Acme Rx', 4.0, 'MedEquip', 2.5, 'CareSys', 5.0, 320, 75, 145, 10, 92, 3, 3),
  ('H008', 'West', '101-200', 'CA', 'Investor-Owned', 'For-Profit', 5, ',', 'Best Rx', 3.5, 'HomeDME', 4.0, 'ChartPro', 4.5, 110, 60, 170, 13, 105, 1, 1),
  ('H009', 'West', '51-100', 'OR', 'Free-Standing', 'Not-For-Profit', 3, ',G1,', 'Acme Rx', 4.5, 'MedEquip', 3.0, 'CareSys', 3.5, 95, 85, 135, 9, 98, 1, 1),
  ('H010', 'West', '101-200', 'WA', 'Government', 'Not-For-Profit', 4, ',', 'Best Rx', 2.0, 'HomeDME', 4.5, 'ChartPro', 2.5, 130, 70, 165, 12, 88, 2, 2),
  ('H011', 'South', '51-100', 'TX', 'Free-Standing', 'Not-For-Profit', 3, ',', 'Acme Rx', 3.0, 'MedEquip', 3.5, 'CareSys', 4.0, 70, 50, 125, 7, 115, 1, 1),
  ('H012', 'South', '51-100', 'FL', 'Investor-Owned', 'For-Profit', 3, ',G1,', 'Best Rx', 4.0, 'HomeDME', 2.0, 'ChartPro', 3.5, 85, 68, 148, 10, 99, 1, 1),
  ('DEMO', 'South', '51-100', 'TX', 'Free-Standing', 'Not-For-Profit', 4, ',', 'Acme Rx', 3.5, 'HomeDME', 4.0, 'CareSys', 3.0, 90, 72, 138, 10, 96, 1, 1);

-- Result tables: each member's rows, its own first (cPassWd = the number of hospices that met
-- its query), then those hospices, the model row last.
CREATE TABLE M24_0_0 (cMVIID CHAR(4), cNORRIRAId CHAR(4), cPassWd INT, cRegion VARCHAR(20),
  fADC DOUBLE, fLengthOfStay DOUBLE, fCostPerDay DOUBLE, fHospiceCount INT);
CREATE TABLE M24_0_0HH (cMVIID CHAR(4), cPassWd INT, fHHVisits DOUBLE, fHHCostPerVisit DOUBLE, fHospiceCount INT);
CREATE TABLE M24_0_0V (cMVIID CHAR(4), cPassWd INT, cPharmacyVendor VARCHAR(40), fPharmacyRating DOUBLE,
  cDMEVendor VARCHAR(40), fDMERating DOUBLE, cPatientSys VARCHAR(40), fPatientSysRating DOUBLE, fCount INT);
CREATE TABLE M24_0_0M (cMVIID CHAR(4), cPassWd INT, cOpenAccess VARCHAR(20),
  fADC DOUBLE, fLengthOfStay DOUBLE, fCostPerDay DOUBLE);

-- The server's user writes results; the program's user only reads them.
CREATE USER IF NOT EXISTS 'benchmark_srv'@'localhost' IDENTIFIED BY 'benchmark_srv';
GRANT SELECT, INSERT, DELETE ON benchmark.* TO 'benchmark_srv'@'localhost';
CREATE USER IF NOT EXISTS 'benchmark_ro'@'localhost' IDENTIFIED BY 'benchmark_ro';
GRANT SELECT ON benchmark.M24_0_0 TO 'benchmark_ro'@'localhost';
GRANT SELECT ON benchmark.M24_0_0HH TO 'benchmark_ro'@'localhost';
GRANT SELECT ON benchmark.M24_0_0V TO 'benchmark_ro'@'localhost';
GRANT SELECT ON benchmark.M24_0_0M TO 'benchmark_ro'@'localhost';
