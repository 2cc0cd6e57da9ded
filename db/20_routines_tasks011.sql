-- Routines of the task journal (011_soldarotasks), written from what frmTasks reads.
USE de;
DELIMITER //

-- The tasks the current login owns or performs: its own performer row (tsl*), the performers'
-- names and counters (all, unread, not started, not completed). No table holds task attachments.
CREATE OR REPLACE VIEW task_ListByCurrentManager AS
  SELECT t.*, my.tslID, my.tslManager, my.tslReaded, my.tslStart, my.tslCompleted, my.tslFeedback, my.tslResult,
    IFNULL((SELECT GROUP_CONCAT(IFNULL(NULLIF(mngName, ''), l.tslManager) ORDER BY l.tslID SEPARATOR ', ')
       FROM TasksLinks l LEFT JOIN Managers ON mngUID = l.tslManager WHERE l.tslParent = t.taskID), '') AS taskManagersList,
    (SELECT COUNT(*) FROM TasksLinks l WHERE l.tslParent = t.taskID) AS cntCount,
    (SELECT COUNT(*) FROM TasksLinks l WHERE l.tslParent = t.taskID AND l.tslReaded IS NULL) AS unrCount,
    (SELECT COUNT(*) FROM TasksLinks l WHERE l.tslParent = t.taskID AND l.tslStart IS NULL) AS unbCount,
    (SELECT COUNT(*) FROM TasksLinks l WHERE l.tslParent = t.taskID AND l.tslCompleted IS NULL) AS uncCount,
    0 AS taskAttachments
  FROM Tasks t LEFT JOIN TasksLinks my ON my.tslParent = t.taskID AND my.tslManager = suser_sname()
  WHERE t.taskOwner = suser_sname() OR my.tslID IS NOT NULL //

-- The journal's tree: the first row's totals per status node (the conditions of frmTasks' nodes),
-- and one row per group of active tasks (taskGroup, taskCount).
CREATE OR REPLACE PROCEDURE tasks_TreeStatus()
BEGIN
  DECLARE me VARCHAR(128) DEFAULT suser_sname();
  SELECT s.*, g.taskGroup, g.taskCount FROM (SELECT
      IFNULL(SUM(taskStatus = 0 AND taskOwner = me), 0) AS drafts,
      IFNULL(SUM(taskCompleted IS NULL AND tslCompleted IS NULL AND taskStatus > 0 AND taskBegins > NOW() AND taskReady IS NULL), 0) AS future,
      IFNULL(SUM(taskReady IS NOT NULL AND taskCompleted IS NULL AND taskOwner = me), 0) AS ready,
      IFNULL(SUM(IFNULL(taskMoved = 0 AND ((taskCompleted IS NULL AND taskStatus > 0 AND taskReady IS NULL AND taskOwner = me) OR (taskStatus > 0 AND tslCompleted IS NULL AND taskOwner <> me)) AND (taskBegins IS NULL OR taskBegins < NOW()), 0)), 0) AS active,
      IFNULL(SUM(IFNULL(taskMoved = 1 AND ((taskCompleted IS NULL AND taskStatus > 0 AND taskReady IS NULL AND taskOwner = me) OR (taskStatus > 0 AND tslCompleted IS NULL AND taskOwner <> me)) AND (taskBegins IS NULL OR taskBegins < NOW()), 0)), 0) AS moved,
      IFNULL(SUM(taskEnds < NOW() AND taskOwner <> me AND tslManager = me AND tslCompleted IS NULL AND taskStatus > 0), 0) AS failme,
      IFNULL(SUM(taskEnds < NOW() AND taskOwner = me AND taskReady IS NULL AND tslManager IS NULL AND tslCompleted IS NULL AND taskStatus > 0), 0) AS failother
    FROM task_ListByCurrentManager) s
  LEFT JOIN (SELECT taskGroup, COUNT(*) AS taskCount FROM task_ListByCurrentManager
    WHERE taskGroup <> '' AND taskMoved = 0 AND ((taskCompleted IS NULL AND taskStatus > 0 AND taskReady IS NULL AND taskOwner = me) OR (taskStatus > 0 AND tslCompleted IS NULL AND taskOwner <> me)) AND (taskBegins IS NULL OR taskBegins < NOW())
    GROUP BY taskGroup) g ON 1 = 1
  ORDER BY g.taskGroup;
END //

DELIMITER ;
