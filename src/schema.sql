-- The quotation database: the tables that the forms write, and the lists that the reader reads,
-- kept as views of Quotation_Data so that a deleted quotation leaves them.
CREATE TABLE Quotation_Data (年度 TEXT, 客戶名稱 TEXT, 報價單編號 TEXT, 空間 TEXT, 工程分類 TEXT, 工程名稱 TEXT, 單位 TEXT, 數量 DOUBLE, 單價 DOUBLE, 總價 DOUBLE);
CREATE TABLE Room_List (類型 TEXT, 名稱 TEXT);
CREATE VIEW Quotation_Years AS SELECT DISTINCT 年度 FROM Quotation_Data;
CREATE VIEW Client_List AS SELECT DISTINCT 年度, 客戶名稱 FROM Quotation_Data;
CREATE VIEW Quotation_List AS SELECT DISTINCT 年度, 客戶名稱, 報價單編號 FROM Quotation_Data;
CREATE VIEW Quotation_Summary AS SELECT 報價單編號, 工程分類, SUM(總價) AS 總價之總計 FROM Quotation_Data GROUP BY 報價單編號, 工程分類;
