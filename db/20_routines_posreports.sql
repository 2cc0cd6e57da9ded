-- Routines of 013_soldaroposreports.
USE de;
DELIMITER //

-- The appraisal reports (order lines the shop numbers with reportid/reportdate in oreEx) dated
-- within the period, for the SMAO quarterly report.
CREATE OR REPLACE PROCEDURE rep_ocencaSMAO2(IN dateBegin DATETIME, IN dateEnd DATETIME)
  SELECT r.reportDate, r.reportID, r.clFullName FROM (
    SELECT STR_TO_DATE(ExtractValue(e.oreEx, '/data/reportdate'), '%d.%m.%Y') AS reportDate,
      ExtractValue(e.oreEx, '/data/reportid') AS reportID, IFNULL(c.clFullName, '') AS clFullName
    FROM OrderEntry e INNER JOIN Orders o ON o.ordID = e.oreOrder LEFT JOIN Clients c ON c.clID = o.ordClient
    WHERE o.ordDeleted IS NULL AND ExtractValue(e.oreEx, '/data/reportid') <> '') r
  WHERE r.reportDate BETWEEN dateBegin AND dateEnd ORDER BY r.reportDate, CAST(r.reportID AS SIGNED) //

DELIMITER ;
