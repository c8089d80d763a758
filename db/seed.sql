-- RALBETRA's seed: the budget year and month, the lists the forms read, a small category tree,
-- departments, employees, products, suppliers and the users of the sign-in.
SET NAMES utf8mb4;

INSERT INTO tbcwparam (NAMSTR, VALSTR, VALNUM, MEMO) VALUES
  ('ysnownian', '2026', 2026, '预算年度'),
  ('ysnowyue', '12', 12, '预算月份');

INSERT INTO tbsystyp (KIND, VAL, MEMO, `SHOW`) VALUES
  ('预算控制方式', '超预算提醒', '', ''),
  ('预算控制方式', '超预算拒绝', '', ''),
  ('预算支出原则', '专款专用', '', ''),
  ('预算支出原则', '统筹使用', '', ''),
  ('预算账期', '年度预算', 'N', ''),
  ('预算账期', '季度预算', 'J', ''),
  ('预算账期', '月度预算', 'Y', ''),
  ('财务结算', '现金', '', ''),
  ('财务结算', '转账', '', ''),
  ('报销摘要', '差旅费报销', '', ''),
  ('报销摘要', '办公用品报销', '', ''),
  ('调整摘要', '追加预算', '', ''),
  ('调整摘要', '调减预算', '', ''),
  ('公司名称', '示例科技有限公司', '', ''),
  ('公司地址', '示例市示例路1号', '', '');

INSERT INTO tbyskind (SYSID, STRBH, STRNAM, PREID, AVAID, TMPHAS) VALUES
  (1, '01', '管理费用', 0, 'T', 'T'),
  (2, '0101', '办公费', 1, 'T', 'F'),
  (3, '0102', '差旅费', 1, 'T', 'F'),
  (4, '02', '销售费用', 0, 'T', 'T'),
  (5, '0201', '广告费', 4, 'T', 'F');

INSERT INTO departments (SYSID, 部門編號, 部門名稱, PREID, AVAID) VALUES
  (1, '01', '财务部', 0, 'T'),
  (2, '02', '销售部', 0, 'T'),
  (3, '03', '行政部', 0, 'T');

INSERT INTO employees (SYSBH, 員工編號, 員工姓名, 部門, DEPT, 籍貫, 職務, 手機, NJDAYY, ZZZT) VALUES
  (1, 'SYS01', '管理员', '01', '财务部', '北京', '财务经理', '13800000001', 0, '在职'),
  (2, 'E001', '张三', '02', '销售部', '上海', '销售员', '13800000002', 0, '在职'),
  (3, 'E002', '李四', '03', '行政部', '广州', '文员', '13800000003', 500, '在职');

INSERT INTO products (SYSBH, 料品編號, 料品名稱, 產品類型, ZUNIT1, EASYCODE, 幽靈) VALUES
  (1, 'P001', '打印纸', 'A4', '箱', 'DYZ', 0),
  (2, 'P002', '墨盒', '黑色', '个', 'MH', 0);

INSERT INTO suppliers (SYSBH, 供商編號, 供商簡稱) VALUES
  (1, 'S001', '示例文具店'),
  (2, 'S002', '示例旅行社');

INSERT INTO tbsysuser (USERNO, USERNAM, PWD, TRANT, DEPNO, DEPNAM) VALUES
  ('SYS01', '管理员', 'admin', '1', '01', '财务部'),
  ('E001', '张三', '123', '0', '02', '销售部');

INSERT INTO tbsysmenusub (EVENT, FRMNAM, BH, MASTTAB, MASTKEYSTR, MASTDAT, DETTAB1, DGRDDET1, MGRDTAB, ZD1, ZD2, ZD3, ZD4, ZD5, ORDERPX, AUTOBH, HJ1_KSZT, HJ1_JSZT, T19, T20) VALUES
  (250020, 'BudgetSubjectForm', '250020', 'tbyssyskm', 'KMBH', 'CRTDAT', 'tbyssysxm', 'tbyssysxm', 'tbyssyskm', 'KMBH', 'KMMC', 'MEMO', 'EASYCODE', 'TYPNAM', 'order by KMBH', '1', '未审核', '已审核', '1', ''),
  (250030, 'BudgetSubjectForm', '250030', 'tbyssyskm', 'KMBH', 'CRTDAT', 'tbyssysxm', 'tbyssysxm', 'tbyssyskm', 'KMBH', 'KMMC', 'MEMO', 'EASYCODE', 'TYPNAM', 'order by KMBH', '0', '未审核', '已审核', '1', '');

INSERT INTO tbsysgrid (BH, TABNAM, COLNAM, CAPTION, COLTYP, WIDTH, ISEDIT, PX)
  SELECT b.BH, 'tbyssysxm', c.COLNAM, c.CAPTION, c.COLTYP, c.WIDTH, c.ISEDIT, c.PX
  FROM (SELECT '250020' BH UNION ALL SELECT '250030') b CROSS JOIN (
    SELECT 'KMBH' COLNAM, '对象编号' CAPTION, '' COLTYP, 80 WIDTH, 0 ISEDIT, 1 PX UNION ALL
    SELECT 'KMMC', '预算对象', '', 100, 0, 2 UNION ALL
    SELECT 'TYPNAM', '所属部门', '', 90, 0, 3 UNION ALL
    SELECT 'ISQMTH', '部门对象', 'CHK', 60, 0, 4 UNION ALL
    SELECT 'DWRATE', '预算期间', '', 70, 0, 5 UNION ALL
    SELECT 'DAT02', '预算金额', '', 90, 1, 6 UNION ALL
    SELECT 'DAT11', '调整金额', '', 90, 0, 7 UNION ALL
    SELECT 'DAT12', '已过账金额', '', 90, 0, 8 UNION ALL
    SELECT 'QTHSXM', '使用原则', 'CMB', 90, 1, 9 UNION ALL
    SELECT 'EASYCODE', '控制方式', 'CMB', 100, 1, 10 UNION ALL
    SELECT 'SHJG', '启用', 'CHK', 50, 1, 11 UNION ALL
    SELECT 'SHZT', '状态', '', 60, 0, 12 UNION ALL
    SELECT 'SHGH', '审核人工号', '', 70, 0, 13 UNION ALL
    SELECT 'SHNAM', '审核人', '', 70, 0, 13 UNION ALL
    SELECT 'SHDAT', '审核时间', '', 120, 0, 14) c;

INSERT INTO tbsysmenusub (EVENT, FRMNAM, BH, MASTTAB, MASTKEYSTR, MASTDAT, ZD1, ZD2, ZD3, ZD4, ORDERPX, AUTOBH, HJ1_KSZT, HJ2_KSZT, HJ3_KSZT, HJ1_JSZT, HJ2_JSZT, HJ3_JSZT) VALUES
  (170130, 'BusinessTripForm', '170130', 'tbrsqjd', 'DJNO', 'DAT', 'DJNO', 'NAM', 'BM', 'NR', 'order by DJNO', '1', '未审核', '未确认', '未批准', '已审核', '已确认', '已批准');

INSERT INTO tbsysmenusub (EVENT, FRMNAM, BH, MASTTAB, MASTKEYSTR, MASTDAT, DETTAB1, DGRDDET1, SEARCHTABNAM, ZD1, ZD2, ZD3, ZD4, ORDERPX, AUTOBH, HJ1_KSZT, HJ2_KSZT, HJ3_KSZT, HJ1_JSZT, HJ2_JSZT, HJ3_JSZT, LIMITWHE)
  SELECT e.EVENT, e.FRMNAM, e.EVENT, 'tbyssyspz', 'PZBH', 'PZRQ', 'tbyssyspzd', 'tbyssyspzd', 'vtbyssyspzmx', 'PZBH', 'EMPNAM', 'MEMO', 'CKXX', 'order by PZRQ,PZBH', '1', '未审核', '未复核', '未过账', '已审核', '已复核', '已过账', e.LIMITWHE
  FROM (SELECT 250021 EVENT, 'BudgetExpenseForm' FRMNAM, 'PZZ=''Z''' LIMITWHE UNION ALL SELECT 250022, 'ufrmYssystz', 'PZZ=''S''') e;

INSERT INTO tbsysgrid (BH, TABNAM, COLNAM, CAPTION, COLTYP, WIDTH, ISEDIT, PX)
  SELECT b.BH, t.TABNAM, c.COLNAM, c.CAPTION, c.COLTYP, c.WIDTH, c.ISEDIT, c.PX + t.PX0
  FROM (SELECT '250021' BH UNION ALL SELECT '250022') b
  CROSS JOIN (SELECT 'tbyssyspzd' TABNAM, 10 PX0 UNION ALL SELECT 'vtbyssyspzmx', 10) t
  CROSS JOIN (
    SELECT 'XC' COLNAM, '行' CAPTION, '' COLTYP, 40 WIDTH, 0 ISEDIT, 1 PX UNION ALL
    SELECT 'ZY', '摘要', '', 120, 0, 2 UNION ALL
    SELECT 'KMBH', '科目代号', '', 70, 0, 3 UNION ALL
    SELECT 'KMQC', '科目', '', 120, 0, 4 UNION ALL
    SELECT 'KHBH', '对象编号', '', 70, 0, 5 UNION ALL
    SELECT 'KHJC', '预算对象', '', 90, 0, 6 UNION ALL
    SELECT 'JFE', '借方金额', '', 80, 0, 7 UNION ALL
    SELECT 'DFE', '贷方金额', '', 80, 0, 8 UNION ALL
    SELECT 'SL', '数量', '', 60, 1, 9 UNION ALL
    SELECT 'DJ', '单价', '', 60, 1, 10 UNION ALL
    SELECT 'BBJE', '金额', '', 80, 0, 11 UNION ALL
    SELECT 'JSFS', '结算方式', 'CMB', 80, 1, 12 UNION ALL
    SELECT 'WLYW', '预算期间', '', 100, 0, 13 UNION ALL
    SELECT 'E3', '剩余预算', '', 80, 0, 14 UNION ALL
    SELECT 'BMMC', '部门', '', 80, 0, 15 UNION ALL
    SELECT 'EMPNAM', '人员', '', 70, 0, 16 UNION ALL
    SELECT 'SM', '说明', '', 100, 1, 17) c;

INSERT INTO tbsysgrid (BH, TABNAM, COLNAM, CAPTION, COLTYP, WIDTH, ISEDIT, PX)
  SELECT b.BH, 'vtbyssyspzmx', c.COLNAM, c.CAPTION, '', c.WIDTH, 0, c.PX
  FROM (SELECT '250021' BH UNION ALL SELECT '250022') b CROSS JOIN (
    SELECT 'PZRQ' COLNAM, '日期' CAPTION, 80 WIDTH, 1 PX UNION ALL
    SELECT 'PZBH', '单据号', 80, 2) c;

INSERT INTO tbsysmenusub (EVENT, FRMNAM, BH, REPSQL) VALUES
  (250040, 'ufrmYsgroup', '250040', 'select * from vysstatus order by KMBH, OBJBH'),
  (250050, 'ufrmYsgroup', '250050', 'select * from vystotal order by KM, KMBH'),
  (250080, 'ufrmYsgroup_Y', '250080', 'select * from vybxstatus order by KMBH, OBJBH'),
  (250070, 'ufrmYsgroup_Y', '250070', 'select * from vybxtotal order by KM, KMBH'),
  (250060, 'ufrmRepOne', '250060', 'select PZRQ 日期, PZBH 单据号, ZY 摘要, KMMC 科目, KHJC 预算对象, DFE 报销金额, EMPNAM 人员 from vtbyssyspzmx where PZZ = ''Z'' order by PZRQ, PZBH, XC');
