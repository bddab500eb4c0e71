-- Database c9b12 of the web application (EmpDC): the tables EmpDC maps, the tables and the view its routines use, the nine
-- routines, and the rows a new install needs. SQL Server script (GO between batches); the SQL Server stand-in
-- (stubs/SqlServer) runs it by itself when its data folder is new.
IF DB_ID(N'c9b12') IS NULL CREATE DATABASE c9b12
GO
USE c9b12
GO
CREATE TABLE dbo.[流程] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [序号] TinyInt NOT NULL,
  [岗位] NVarChar(10) NOT NULL,
  [评审内容] NVarChar(50),
  [条件] VarChar(100),
  [动作] NVarChar(64),
  [流转] Bit,
  CONSTRAINT [PK_流程] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[职员岗位] (
  [姓名] NVarChar(4) NOT NULL,
  [序号] TinyInt NOT NULL,
  [岗位] NVarChar(10),
  [zi] SmallInt,
  [职员ID] Int NOT NULL,
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [部门] NVarChar(10),
  [组织ID] VarChar(20),
  [组织名称] NVarChar(10),
  [开资] Bit,
  CONSTRAINT [PK_职员岗位] PRIMARY KEY ([序号], [职员ID])
)
GO
CREATE TABLE dbo.[部门] (
  [ID] Int NOT NULL IDENTITY,
  [名称] NVarChar(10) NOT NULL,
  [分子ID] VarChar(20),
  CONSTRAINT [PK_部门] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[岗位] (
  [ID] Int NOT NULL IDENTITY,
  [名称] NVarChar(10) NOT NULL,
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  CONSTRAINT [PK_岗位] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[单细] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [资源编号] VarChar(10),
  [数量] Money,
  [单价] Money,
  [合价] Money,
  [成本项] NVarChar(20),
  [备注] NVarChar(32),
  CONSTRAINT [PK_单细] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[附件] (
  [ID] Int NOT NULL IDENTITY,
  [表] NVarChar(8) NOT NULL,
  [ri] Int NOT NULL,
  [序] TinyInt,
  [名称] NVarChar(64),
  [日期] SmallDateTime,
  [大小] Int,
  [文件] Image,
  CONSTRAINT [PK_附件] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[单] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [类别] NVarChar(10),
  [主题] NVarChar(50),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [合价] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_单] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[工作] (
  [ID] VarChar(10) NOT NULL,
  [PID] VarChar(10),
  [名称] NVarChar(10) NOT NULL,
  [原名] NVarChar(10) NOT NULL,
  [i] SmallInt NOT NULL,
  [表] NVarChar(8),
  [末级] Bit,
  [可签] Bit,
  [备注] NVarChar(20),
  CONSTRAINT [PK_工作] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[发票] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [供方ID] Int,
  [供方名称] NVarChar(24),
  [金额] Money,
  [税额] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_发票] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[证件] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [名称] NVarChar(24),
  [类别] NVarChar(8),
  [持有人] NVarChar(4),
  [有效日期] SmallDateTime,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_证件] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[证件使用] (
  [ID] Int NOT NULL IDENTITY,
  [日期] SmallDateTime NOT NULL,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [证件ID] Int,
  [证件编号] VarChar(10),
  [类别] NVarChar(10),
  [开始日期] SmallDateTime,
  [结束日期] SmallDateTime,
  [份数] SmallInt,
  [投作ID] Int,
  [投程ID] Int,
  [投程名称] NVarChar(24),
  [归还日期] SmallDateTime,
  [附件] TinyInt,
  [大小] Int,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [zi] SmallInt NOT NULL,
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [显示] Bit,
  [发出] Bit,
  CONSTRAINT [PK_证件使用] PRIMARY KEY ([gz], [编号])
)
GO
CREATE TABLE dbo.[证件使用C] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [用证编号] VarChar(10),
  [经办人] NVarChar(4),
  [申请日期] SmallDateTime,
  [证件ID] Int,
  [证件编号] VarChar(10),
  [证件名称] NVarChar(24),
  [证件类别] NVarChar(8),
  [备注] NVarChar(32),
  [归还] Bit,
  [归还日期] SmallDateTime,
  CONSTRAINT [PK_证件使用C] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[作单] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [类别] NVarChar(10),
  [主题] NVarChar(50),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [合价] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_作单] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[文件] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [类别] NVarChar(10),
  [名称] NVarChar(64),
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_文件] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[文员] (
  [文件ID] Int NOT NULL,
  [职员ID] Int NOT NULL,
  [姓名] NVarChar(4),
  CONSTRAINT [PK_文员] PRIMARY KEY ([文件ID], [职员ID])
)
GO
CREATE TABLE dbo.[单请] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [类别] NVarChar(10),
  [主题] NVarChar(50),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [合价] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_单请] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[单请C] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [资源ID] Int,
  [资源编号] VarChar(10),
  [名称与规格] NVarChar(80),
  [单位] NVarChar(6),
  [用途] NVarChar(16),
  [供方名称] NVarChar(24),
  [供方ID] Int,
  [数量] Money,
  [旧单价] Money,
  [单价] Money,
  [合价] Money,
  [桩号] VarChar(24),
  [备注] NVarChar(32),
  [加工类型] NVarChar(16),
  [理论量] Money,
  [损耗系数] Money,
  [损耗量] Money,
  [需用总量] Money,
  [量差] Money,
  [bi] Int,
  [部位名称] NVarChar(20),
  [图号] VarChar(10),
  [项目ID] Int,
  [项目编码] VarChar(20),
  [钢筋编号] VarChar(4),
  [设计规格] NVarChar(8),
  [加工规格] NVarChar(8),
  [设计单根长cm] Int,
  [设计根数] SmallInt,
  [设计共长m] Money,
  [设计共重kg] Int,
  [实际单根长cm] Int,
  [实际根数] SmallInt,
  [实际共长m] Money,
  [实际共重kg] Int,
  [实际总重kg] Int,
  [计划出库时间] SmallDateTime,
  [完成加工时间] SmallDateTime,
  [设计直径mm] Money,
  [实际直径mm] Money,
  CONSTRAINT [PK_单请C] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[收料] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [材料ID] Int,
  [材料编号] VarChar(10),
  [名称与规格] NVarChar(80),
  [单位] NVarChar(6),
  [数量] Money,
  [单价] Money,
  [合价] Money,
  [备注] NVarChar(32),
  CONSTRAINT [PK_收料] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[发料] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [材料ID] Int,
  [材料编号] VarChar(10),
  [名称与规格] NVarChar(80),
  [单位] NVarChar(6),
  [数量] Money,
  [单价] Money,
  [合价] Money,
  [备注] NVarChar(32),
  CONSTRAINT [PK_发料] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[计划资源] (
  [单ID] Int NOT NULL,
  [资源编号] VarChar(10) NOT NULL,
  [需用量] Money,
  [库存量] Money,
  [要求质量] NVarChar(20),
  [要求时间] DateTime,
  [送料地点] NVarChar(50),
  [采购量] Money,
  [调拨量] Money,
  [甲供量] Money,
  [供方ID] Int,
  [备注] NVarChar(50),
  [预算价] Money,
  [市场价] Money,
  [采购价] Money,
  [开累数量] Money,
  [入库总量] Money,
  [供应余量] Money,
  [单价] Money,
  [合价] Money,
  [名称与规格] NVarChar(80),
  [单位] NVarChar(6),
  [实际量] Money,
  [降低量] Money,
  [实际合价] Money,
  [降低额] Money,
  [设备ID] Int,
  [设备编号] VarChar(20),
  [设备名称] NVarChar(80),
  [部位名称] NVarChar(20),
  [用途说明] NVarChar(50),
  [审定量] Money,
  [职员ID] Int,
  [使用人] NVarChar(4),
  [工程用量] Money,
  [施工用量] Money,
  [ID] Int NOT NULL IDENTITY,
  [序号] SmallInt NOT NULL,
  [入库量] Money,
  [待入量] Money,
  [月目标量] Money,
  [目标数量] Money,
  [中标数量] Money,
  [入库单号] VarChar(10),
  [资源ID] Int NOT NULL,
  [供方名称] NVarChar(24),
  [返库量] Money,
  [技术标准] NVarChar(20),
  [损耗比例] Money,
  [采购员] NVarChar(4),
  [bi] Int,
  [中标单价] Money,
  [目标单价] Money,
  [选序] TinyInt,
  [单价1] Money,
  [合价1] Money,
  [单价2] Money,
  [合价2] Money,
  [单价3] Money,
  [合价3] Money,
  [单价4] Money,
  [合价4] Money,
  [单价5] Money,
  [合价5] Money,
  [单价6] Money,
  [合价6] Money,
  [单价7] Money,
  [合价7] Money,
  [单价8] Money,
  [合价8] Money,
  [询价单ID] Int,
  [计划租天] Money,
  [目标租天] Money,
  [最低单价] Money,
  [目标合价] Money,
  [中标合价] Money,
  [开累单价] Money,
  [开累合价] Money,
  [量超] Bit,
  [单超] Bit,
  [价超] Bit,
  [单价9] Money,
  [合价9] Money,
  [品牌1] NVarChar(4),
  [品牌2] NVarChar(4),
  [品牌3] NVarChar(4),
  [品牌4] NVarChar(4),
  [品牌5] NVarChar(4),
  [品牌6] NVarChar(4),
  [品牌7] NVarChar(4),
  [品牌8] NVarChar(4),
  [品牌9] NVarChar(4),
  CONSTRAINT [PK_计划资源] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[合同变更] (
  [ID] Int NOT NULL IDENTITY,
  [合同ID] Int,
  [合同编号] VarChar(20),
  [序号] SmallInt,
  [日期] SmallDateTime NOT NULL,
  [编号] VarChar(20),
  [内容] NVarChar(64),
  [附件] TinyInt,
  [合同金额] Money,
  [金额] Money,
  [结算金额] Money,
  [备注] NVarChar(32),
  [类别] NVarChar(4),
  [科目] NVarChar(16),
  [科目ID] VarChar(20),
  [ki] Int,
  [gz] SmallInt NOT NULL,
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [工程简称] NVarChar(10),
  [工程ID] Int,
  [分子简称] NVarChar(10),
  [zi] SmallInt NOT NULL,
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [合同类别] NVarChar(10),
  [大小] Int,
  [税率] Money,
  [税额] Money,
  [合价] Money,
  [变前金额] Money,
  [变后金额] Money,
  [数量] Money,
  [单价] Money,
  [显示] Bit,
  [发出] Bit,
  [主题] NVarChar(50),
  [生效] Bit,
  [费类] NVarChar(10),
  [费类计划] Money,
  [费类合同] Money,
  [费类余额] Money,
  [工程名称] NVarChar(64),
  [对方] NVarChar(30),
  [供方ID] Int,
  [ci] SmallInt,
  [zzs] Bit,
  CONSTRAINT [PK_合同变更] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[合同签订] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [类ID] TinyInt,
  [项目ID] Int,
  [子目ID] Int,
  [资源ID] Int,
  [单价] Money,
  [数量] Money,
  [金额] Money,
  [税率] Money,
  [税额] Money,
  [合价] Money,
  [zzs] Bit,
  [资源编号] VarChar(10),
  [名称与规格] NVarChar(80),
  [单位] NVarChar(10),
  [开累数量] Money,
  [中标余量] Money,
  [开累单价] Money,
  [开累合价] Money,
  [品牌] NVarChar(20),
  [厂家] NVarChar(24),
  [要求日期] SmallDateTime,
  [量超] Bit,
  [单超] Bit,
  [价超] Bit,
  [计划数量] Money,
  [计划单价] Money,
  [计划合价] Money,
  [目标数量] Money,
  [目标单价] Money,
  [目标合价] Money,
  [中标数量] Money,
  [中标单价] Money,
  [中标合价] Money,
  [出厂单价] Money,
  [运输单价] Money,
  [泵送单价] Money,
  [砂浆单价] Money,
  [冬施单价] Money,
  [抗渗单价] Money,
  [外加剂单价] Money,
  [其它单价] Money,
  [结算单价] Money,
  [租期] Money,
  [损毁单价] Money,
  [日补助] Money,
  [用途] NVarChar(8),
  [在场数量] Money,
  [月租金] Money,
  [日租金] Money,
  [台班租金] Money,
  [时租金] Money,
  [出类] TinyInt,
  [租赁方式] NVarChar(4),
  [结算公式] NVarChar(255),
  [项序] SmallInt,
  [子序] SmallInt,
  [项目编码] NVarChar(20),
  [项目名称] NVarChar(255),
  [工程数量] Money,
  [综合单价] Money,
  [公式] NVarChar(50),
  [量比] Money,
  [价比] Money,
  [包比] Money,
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [部项全称] NVarChar(200),
  [供方ID] Int,
  [供方名称] NVarChar(24),
  [用工类型] NVarChar(4),
  [工日单价] Money,
  [分包] Bit,
  [甲供] Bit,
  [资类] NChar(2),
  [备注] NVarChar(50),
  [履行] Int,
  [sID] Int,
  CONSTRAINT [PK_合同签订] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[合同停租] (
  [合同ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [开始日期] DateTime,
  [结束日期] DateTime,
  [生效] Bit NOT NULL,
  [备注] NVarChar(50),
  CONSTRAINT [PK_合同停租] PRIMARY KEY ([合同ID], [序号])
)
GO
CREATE TABLE dbo.[付审] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [项目] NVarChar(24),
  [金额] Money,
  [备注] NVarChar(32),
  CONSTRAINT [PK_付审] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[结价] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [合同ID] Int,
  [合同编号] VarChar(20),
  [供方名称] NVarChar(24),
  [金额] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_结价] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[签批] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [单ID] Int NOT NULL,
  [序号] TinyInt NOT NULL,
  [岗位] NVarChar(10) NOT NULL,
  [评审内容] NVarChar(50),
  [签批意见] NVarChar(200),
  [签字人] NVarChar(4),
  [签字日期] DateTime,
  [待签] Bit NOT NULL,
  [待签时间] DateTime,
  [流转] Bit,
  [动作] NVarChar(64),
  [存档意见] NVarChar(255),
  CONSTRAINT [PK_签批] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[账套] (
  [ID] SmallInt NOT NULL,
  [名称] NVarChar(24) NOT NULL,
  [分子ID] VarChar(20),
  CONSTRAINT [PK_账套] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[账套科目] (
  [ID] Int NOT NULL IDENTITY,
  [账套ID] SmallInt NOT NULL,
  [编号] VarChar(16) NOT NULL,
  [ki] SmallInt,
  [名称] NVarChar(24) NOT NULL,
  [初始余额] Money,
  [初始余借] Money,
  [初始余贷] Money,
  [期初余额] Money,
  [期初借方] Money,
  [期初贷方] Money,
  [本期借方] Money,
  [本期贷方] Money,
  [期末借方] Money,
  [期末贷方] Money,
  [期末余额] Money,
  [方向] NChar(1),
  [全称] NVarChar(64),
  [类序] TinyInt,
  [类名] NVarChar(8),
  [级] TinyInt,
  [父号] VarChar(16),
  [格式名称] NVarChar(32),
  [期初余借] Money,
  [期初余贷] Money,
  [本期余额] Money,
  [本期余借] Money,
  [本期余贷] Money,
  [期末余借] Money,
  [期末余贷] Money,
  [准则] Bit,
  [标记] NVarChar(2),
  [有效] Bit,
  [y1] Int,
  [y2] Int,
  [末级] Bit,
  [BhUf] VarChar(16),
  [辅助] Bit,
  [数量] Bit,
  [客户] Bit,
  [供方] Bit,
  [职员] Bit,
  [组织] Bit,
  [工程] Bit,
  [设备] Bit,
  [序] TinyInt,
  CONSTRAINT [PK_账套科目] PRIMARY KEY ([账套ID], [编号])
)
GO
CREATE TABLE dbo.[凭证] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [账套ID] SmallInt,
  [摘要] NVarChar(50),
  [借方] Money,
  [贷方] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_凭证] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[凭证C] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] TinyInt NOT NULL,
  [摘要] NVarChar(32) NOT NULL,
  [ki] SmallInt,
  [科目编号] VarChar(16) NOT NULL,
  [科目全称] NVarChar(64),
  [借方] Money,
  [贷方] Money,
  [tki] Int NOT NULL,
  [余额] Money,
  [方向] NChar(1),
  [辅助] NVarChar(128),
  [数量] Money,
  [单价] Money,
  [合价] Money,
  [客户ID] Int,
  [客户名称] NVarChar(24),
  [供方ID] Int,
  [供方名称] NVarChar(24),
  [职员ID] Int,
  [姓名] NVarChar(4),
  [组织ID] VarChar(20),
  [组织名称] NVarChar(10),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [设备ID] Int,
  [设备编号] VarChar(20),
  [设备名称] NVarChar(30),
  CONSTRAINT [PK_凭证C] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[职员日志] (
  [ID] Int NOT NULL IDENTITY,
  [关键词] NVarChar(20),
  [日期] SmallDateTime NOT NULL,
  [职员ID] Int NOT NULL,
  [姓名] NVarChar(4) NOT NULL,
  [j上午] NVarChar(255),
  [s上午] NVarChar(255),
  [j下午] NVarChar(255),
  [s下午] NVarChar(255),
  [备注] NVarChar(255),
  [点评] NVarChar(128),
  [点评时间] SmallDateTime,
  [上计时间] SmallDateTime,
  [上实时间] SmallDateTime,
  [下计时间] SmallDateTime,
  [下实时间] SmallDateTime,
  [事] TinyInt,
  [出勤] Money,
  [计价类别] NVarChar(8),
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [数量] Money,
  [单位] NVarChar(6),
  [组织ID] VarChar(20),
  [序号] SmallInt,
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [部门] NVarChar(10),
  [岗位] NVarChar(10),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [考勤] NVarChar(4),
  [考勤人] NVarChar(4),
  [t01] SmallDateTime,
  [t02] SmallDateTime,
  [t03] SmallDateTime,
  [t04] SmallDateTime,
  [t05] SmallDateTime,
  [t06] SmallDateTime,
  [t07] SmallDateTime,
  [t08] SmallDateTime,
  [t09] SmallDateTime,
  [t10] SmallDateTime,
  CONSTRAINT [PK_职员日志] PRIMARY KEY ([日期], [职员ID])
)
GO
CREATE TABLE dbo.[计划资金] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [zi] Int,
  [序号] Int NOT NULL,
  [工程ID] Int,
  [供方ID] Int,
  [资源ID] Int,
  [上月结算] Money,
  [结批合价] Money,
  [累计结算] Money,
  [累计付款] Money,
  [累计欠款] Money,
  [付款率] Decimal(3,2),
  [计划付款] Money,
  [主题] NVarChar(50),
  [工程简称] NVarChar(10),
  [单位简称] NVarChar(10),
  [审批付款] Money,
  [合同ID] Int,
  [合同编号] VarChar(20),
  [工程编号] VarChar(10),
  [分子ID] VarChar(20),
  [年累结算] Money,
  [年累付款] Money,
  [合同约付率] Money,
  [合同应付] Money,
  [合同欠款] Money,
  [计划付款率] Money,
  [计划欠款] Money,
  [付审单号] VarChar(10),
  [付审ID] Int,
  [供方名称] NVarChar(24),
  [成本项] NVarChar(20),
  [成本ID] VarChar(10),
  [ci] SmallInt,
  [实际付款] Money,
  [差额] Money,
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [汇审ID] Int,
  [汇序] SmallInt,
  [中审1] Money,
  [中审2] Money,
  [中审3] Money,
  [付款类别] NVarChar(10),
  [计价欠款] Money,
  [扣质保金] Money,
  [累计扣款] Money,
  [账上欠款] Money,
  [备注] NVarChar(32),
  [项目] NVarChar(24),
  [多子] Bit,
  [PID] Int,
  [实付1] Money,
  [实付2] Money,
  [工程名称] NVarChar(64),
  [部项全称] NVarChar(200),
  [合同类别] NVarChar(10),
  [合同金额] Money,
  [预付款] Money,
  [进度付款] Money,
  CONSTRAINT [PK_计划资金] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[付审单] (
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [实际付款] Money,
  [大写金额] NVarChar(50),
  [ID] Int NOT NULL IDENTITY,
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [zi] SmallInt NOT NULL,
  [单位简称] NVarChar(10),
  [工程ID] Int,
  [工程编号] VarChar(10),
  [供方ID] Int,
  [合同ID] Int,
  [合同编号] VarChar(20),
  [类别] NVarChar(10),
  [主题] NVarChar(50),
  [供方结算] Money,
  [供方付款] Money,
  [供方欠款] Money,
  [合同额] Money,
  [合同结算] Money,
  [合同付款] Money,
  [合同欠款] Money,
  [计划付款] Money,
  [审批付款] Money,
  [备注] NVarChar(50),
  [分子ID] VarChar(20),
  [付款方式] NVarChar(4),
  [发票编号] VarChar(10),
  [发票ID] Int,
  [供方付率] Money,
  [结算付率] Money,
  [本期计划] Money,
  [本期付款] Money,
  [发生额] Money,
  [计划ID] Int,
  [计划编号] VarChar(10),
  [hg] TinyInt,
  [供方名称] NVarChar(24),
  [科目] NVarChar(20),
  [科目ID] VarChar(20),
  [ki] SmallInt,
  [部位ID] VarChar(20),
  [bi] Int,
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [gz] SmallInt NOT NULL,
  [发票额] Money,
  [差额] Money,
  [支票号] VarChar(10),
  [发票日期] SmallDateTime,
  [合同付率] Money,
  [合次] TinyInt,
  [已结算] Bit,
  [本次付率] Money,
  [凭证ID] Int,
  [凭证编号] VarChar(10),
  [供方审批] Money,
  [开户行] NVarChar(30),
  [账号] VarChar(30),
  [税号] VarChar(20),
  [附件] TinyInt,
  [大小] Int,
  [末次] Bit,
  [税率] Money,
  [税额] Money,
  [供方经办人] NVarChar(4),
  [ci] SmallInt,
  [工程收款] Money,
  [工程付款] Money,
  [工程可用] Money,
  [进度比] Money,
  [合同类别] NVarChar(10),
  [合类付率] Money,
  [合类变后] Money,
  [显示] Bit,
  [发出] Bit,
  [生效] Bit,
  [工程名称] NVarChar(64),
  [部项全称] NVarChar(200),
  [部位名称] NVarChar(20),
  [ZDJB] TinyInt,
  [合类付款] Money,
  [细项] Int,
  [名称] NVarChar(50),
  [付款阶段] NVarChar(4),
  [合同约付率] Money,
  [合同付次] TinyInt,
  [结审单号] VarChar(10),
  [结审单ID] Int,
  [发票张数] TinyInt,
  CONSTRAINT [PK_付审单] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[合同] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [名称] NVarChar(50),
  [类别] NVarChar(10),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [供方ID] Int,
  [供方名称] NVarChar(24),
  [合同额] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_合同] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[发料单] (
  [zi] SmallInt NOT NULL,
  [工程ID] Int,
  [bi] Int,
  [书号] NVarChar(10),
  [编号] VarChar(10) NOT NULL,
  [ID] Int NOT NULL IDENTITY,
  [类别] NVarChar(10),
  [日期] SmallDateTime NOT NULL,
  [总金额] Money,
  [备注] NVarChar(32),
  [退] Bit,
  [入单ID] Int,
  [设备ID] Int,
  [领方ID] VarChar(15),
  [报次] TinyInt,
  [直出] Bit,
  [入库单号] VarChar(10),
  [保修ID] Int,
  [修次编号] VarChar(10),
  [分子简称] NVarChar(10) NOT NULL,
  [部位名称] NVarChar(20),
  [设备名称] NVarChar(30),
  [领料单位] NVarChar(24),
  [书ID] Int,
  [税率] Money,
  [供方名称] NVarChar(32),
  [合同ID] Int,
  [合同编号] VarChar(20),
  [项目ID] Int,
  [项目编码] VarChar(20),
  [配比单ID] Int,
  [工程编号] VarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [部项全称] NVarChar(200),
  [部位ID] VarChar(20),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [gz] SmallInt NOT NULL,
  [设备编号] VarChar(20),
  [加工单ID] Int,
  [凭证ID] Int,
  [凭证编号] VarChar(10),
  [金额] Money,
  [税额] Money,
  [显示] Bit,
  [发出] Bit,
  [生效] Bit,
  [工程名称] NVarChar(64),
  [入库单ID] Int,
  [LbXh] TinyInt,
  [BwXh] TinyInt,
  [资源] Int,
  CONSTRAINT [PK_发料单] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[资金计划] (
  [ID] Int NOT NULL IDENTITY,
  [zi] SmallInt,
  [工程ID] Int,
  [单位简称] NVarChar(10) NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [计划付款] Money,
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [备注] NVarChar(50),
  [gz] SmallInt NOT NULL,
  [类别] NVarChar(10),
  [审批付款] Money,
  [实际开工日期] SmallDateTime,
  [实际竣工日期] SmallDateTime,
  [收入合同] Money,
  [收入结算] Money,
  [本期已收] Money,
  [累计已收] Money,
  [部门] NVarChar(10),
  [期类] NChar(1),
  [经办人] NVarChar(4),
  [期] SmallInt,
  [期名] NVarChar(8),
  [附件] TinyInt,
  [大小] Int,
  [显示] Bit,
  [发出] Bit,
  [生效] Bit,
  [项资] Int,
  [工程名称] NVarChar(64),
  [期初可用] Money,
  [计划收款] Money,
  [期中可用] Money,
  [期末可用] Money,
  CONSTRAINT [PK_资金计划] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[收料单] (
  [类别] NVarChar(10),
  [zi] SmallInt NOT NULL,
  [工程ID] Int,
  [供方ID] Int,
  [合同ID] Int,
  [计划ID] Int,
  [ID] Int NOT NULL IDENTITY,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [总金额] Money,
  [分子简称] NVarChar(10) NOT NULL,
  [调拨单位] NVarChar(30),
  [付款方式] NVarChar(10),
  [备注] NVarChar(64),
  [市内运费] Money,
  [管理费] Money,
  [提料地点] NVarChar(10),
  [直出] Bit,
  [验证] Bit,
  [退] Bit,
  [计划编号] VarChar(10),
  [发票ID] Int,
  [合同编号] VarChar(20),
  [税率] Money,
  [供方名称] NVarChar(24),
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [工程编号] VarChar(10),
  [发票编号] VarChar(10),
  [结审单ID] Int,
  [结审单号] VarChar(10),
  [选中] Bit,
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [部项全称] NVarChar(200),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [gz] SmallInt NOT NULL,
  [运输单号] VarChar(10),
  [运输ID] Int,
  [凭证ID] Int,
  [凭证编号] VarChar(10),
  [金额] Money,
  [税额] Money,
  [显示] Bit,
  [发出] Bit,
  [结审ID] Int,
  [送货日期] SmallDateTime,
  [生效] Bit,
  [工程名称] NVarChar(64),
  [出净] Bit,
  [调出单ID] Int,
  [调出单号] VarChar(10),
  [LbXh] TinyInt,
  [资源] Int,
  CONSTRAINT [PK_收料单] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[材料计划] (
  [zi] SmallInt NOT NULL,
  [工程ID] Int,
  [bi] Int,
  [日期] SmallDateTime NOT NULL,
  [ID] Int NOT NULL IDENTITY,
  [编号] VarChar(10) NOT NULL,
  [备注] NVarChar(50),
  [选中] Bit NOT NULL,
  [导出时间] DateTime,
  [类别] NVarChar(10) NOT NULL,
  [设备ID] Int,
  [设备编号] VarChar(20),
  [设备名称] NVarChar(30),
  [部位名称] NVarChar(20),
  [用途说明] NVarChar(50),
  [单位简称] NVarChar(10),
  [类别ID] VarChar(10) NOT NULL,
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [来源] TinyInt,
  [生效] Bit,
  [入单ID] Int,
  [入库单号] VarChar(10),
  [出库单ID] Int,
  [出库单号] VarChar(10),
  [gz] SmallInt NOT NULL,
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [合价] Money,
  [爆破员] NVarChar(4),
  [爆破证号] VarChar(8),
  [供方ID] Int,
  [供方名称] NVarChar(24),
  [供方负责人] NVarChar(4),
  [显示] Bit,
  [发出] Bit,
  [部项全称] NVarChar(200),
  [工程编号] VarChar(10),
  [入净] Bit,
  [工程名称] NVarChar(64),
  [入库单ID] Int,
  [资源] Int,
  CONSTRAINT [PK_材料计划] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[收款发票] (
  [ID] Int NOT NULL IDENTITY,
  [日期] SmallDateTime NOT NULL,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [分子名称] NVarChar(24),
  [工程名称] NVarChar(64),
  [工程类型] NVarChar(8),
  [工程地点] NVarChar(30),
  [合同金额] Money,
  [计税方法] NVarChar(8),
  [开工日期] SmallDateTime,
  [竣工日期] SmallDateTime,
  [开工备案] NVarChar(1),
  [国税备案] NVarChar(1),
  [发票类型] NVarChar(8),
  [税率] Money,
  [总包分包] NVarChar(1),
  [本次分包] NVarChar(1),
  [收款银行] NVarChar(32),
  [收款账号] VarChar(30),
  [合价] Money,
  [累计] Money,
  [分包抵扣张数] SmallInt,
  [分包抵扣金额] Money,
  [累计分包抵扣张数] Money,
  [累计分包抵扣金额] Money,
  [发票号] VarChar(24),
  [外管证号] VarChar(24),
  [城费方式] NVarChar(8),
  [跨区计税] Money,
  [跨区税率] Money,
  [跨区税额] Money,
  [跨省计税] Money,
  [跨省税率] Money,
  [跨省税额] Money,
  [客户名称] NVarChar(24),
  [客户地址] NVarChar(50),
  [客户电话] VarChar(16),
  [客户税号] VarChar(24),
  [客户银行] NVarChar(24),
  [客户账号] VarChar(30),
  [开票内容] NVarChar(32),
  [管率1] Money,
  [管费1] Money,
  [附件] TinyInt,
  [大小] Int,
  [备注] NVarChar(128),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [发出] Bit,
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [显示] Bit,
  [zi] SmallInt NOT NULL,
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [工程ID] Int,
  [税费单号] VarChar(10),
  [税费ID] Int,
  [内容类别] NVarChar(10),
  [收款单号] VarChar(10),
  [收款ID] Int,
  [生效] Bit,
  [ZDJB] TinyInt,
  [领取人] NVarChar(4),
  [领取日期] SmallDateTime,
  [快递地址] NVarChar(50),
  [接收人] NVarChar(4),
  [接收人手机] VarChar(16),
  [数量] Money,
  [单价] Money,
  [金额] Money,
  [税额] Money,
  [zzs] Bit,
  CONSTRAINT [PK_收款发票] PRIMARY KEY ([gz], [编号])
)
GO
CREATE TABLE dbo.[收款单C] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [摘要] NVarChar(64),
  [单价] Money,
  [数量] Money,
  [金额] Money,
  [税率] Money,
  [税额] Money,
  [合价] Money,
  [备注] NVarChar(32),
  [zzs] Bit,
  CONSTRAINT [PK_收款单C] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[收款单] (
  [ID] Int NOT NULL IDENTITY,
  [日期] SmallDateTime NOT NULL,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [单价] Money,
  [数量] Money,
  [金额] Money,
  [税率] Money,
  [税额] Money,
  [合价] Money,
  [自开工] Money,
  [摘要] NVarChar(64),
  [合同ID] Int,
  [合同编号] VarChar(20),
  [ti] Int,
  [客户名称] NVarChar(24),
  [联系人] NVarChar(4),
  [联系人手机] VarChar(16),
  [工程ID] Int,
  [工程名称] NVarChar(64),
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [发票ID] Int,
  [发票编号] VarChar(10),
  [凭证ID] Int,
  [凭证编号] VarChar(10),
  [附件] TinyInt,
  [大小] Int,
  [备注] NVarChar(32),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [发出] Bit,
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [显示] Bit,
  [zi] SmallInt NOT NULL,
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [扣款] Money,
  [管率1] Money,
  [管费1] Money,
  [管率2] Money,
  [管费2] Money,
  [可用] Money,
  [发票金额] Money,
  [发票税额] Money,
  [扣款基数] NVarChar(8),
  [发票日期] SmallDateTime,
  [生效] Bit,
  [ZDJB] TinyInt,
  [抵扣税款] Money,
  [zzs] Bit,
  [附加税率] Money,
  [附加税] Money,
  CONSTRAINT [PK_收款单] PRIMARY KEY ([gz], [编号])
)
GO
CREATE TABLE dbo.[结审单] (
  [ID] Int NOT NULL IDENTITY,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [本次结算] Money,
  [用途] NVarChar(20),
  [现金] Bit,
  [备注] NVarChar(160),
  [选中] Bit,
  [付款方式] NVarChar(10),
  [发票ID] Int,
  [供方ID] Int,
  [zi] SmallInt NOT NULL,
  [工程ID] Int,
  [收款单位] NVarChar(30),
  [类别] NVarChar(10),
  [主题] NVarChar(50),
  [合同额] Money,
  [本次完成额] Money,
  [供方结算] Money,
  [本次付款] Money,
  [供方付款] Money,
  [累计发票额] Money,
  [供方欠款] Money,
  [供方付率] Money,
  [本月计划额] Money,
  [本月付款] Money,
  [单位简称] NVarChar(10) NOT NULL,
  [工程编号] VarChar(10),
  [合同ID] Int,
  [合同编号] VarChar(20),
  [合同主题] NVarChar(50),
  [发票编号] VarChar(10),
  [合同付款率] Money,
  [合同结束日期] DateTime,
  [计划编号] VarChar(10),
  [内部] Bit,
  [zi付方] Int,
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [分子ID] VarChar(20) NOT NULL,
  [合同结算] Money,
  [合同付款] Money,
  [合同付率] Money,
  [合同欠款] Money,
  [期名] NVarChar(8),
  [开始日期] SmallDateTime,
  [结束日期] SmallDateTime,
  [数量] Money,
  [hg] TinyInt,
  [供方名称] NVarChar(24),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [gz] SmallInt NOT NULL,
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [桩号] VarChar(24),
  [结算类型] NVarChar(4),
  [凭证ID] Int,
  [凭证编号] VarChar(10),
  [发票金额] Money,
  [单价] Money,
  [金额] Money,
  [税率] Money,
  [税额] Money,
  [合价] Money,
  [附件] TinyInt,
  [大小] Int,
  [使用单位] NVarChar(10),
  [结算率] Money,
  [供方经办人] NVarChar(4),
  [ci] SmallInt,
  [显示] Bit,
  [发出] Bit,
  [生效] Bit,
  [zzs] Bit,
  [工程名称] NVarChar(64),
  [部项全称] NVarChar(200),
  CONSTRAINT [PK_结审单] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[印章] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [名称] NVarChar(24),
  [类别] NVarChar(10),
  [保管人] NVarChar(4),
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_印章] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[印章使用] (
  [ID] Int NOT NULL IDENTITY,
  [编号] VarChar(10),
  [印章ID] Int,
  [印章编号] VarChar(10),
  [名称] NVarChar(30),
  [序号] Int,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [日期] SmallDateTime,
  [开始日期] SmallDateTime,
  [结束日期] SmallDateTime,
  [zi] SmallInt,
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [份数] SmallInt,
  [公章] Bit,
  [人名章] Bit,
  [部门] NVarChar(10),
  [gz] SmallInt NOT NULL,
  [类别] NVarChar(10),
  [投作ID] Int,
  [投程ID] Int,
  [投程名称] NVarChar(24),
  [归还日期] SmallDateTime,
  [附件] TinyInt,
  [大小] Int,
  [显示] Bit,
  [发出] Bit,
  [生效] Bit,
  [项目章] Bit,
  [合同章] Bit,
  [资料章] Bit,
  [结算章] Bit,
  CONSTRAINT [PK_印章使用] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[印章使用C] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [印章ID] Int,
  [编号] VarChar(10),
  [名称] NVarChar(30),
  [类别] NVarChar(8),
  [备注] NVarChar(32),
  [归还] Bit,
  [归还日期] SmallDateTime,
  CONSTRAINT [PK_印章使用C] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[询价单] (
  [ID] Int NOT NULL IDENTITY,
  [日期] SmallDateTime NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [备注] NVarChar(64),
  [gz] SmallInt,
  [合价] Money,
  [计划单ID] Int,
  [计划单号] VarChar(10),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [供方ID] Int,
  [供方名称] NVarChar(24),
  [供方联系人] NVarChar(4),
  [供方联系电话] VarChar(16),
  [甲方名称] NVarChar(24),
  [甲方传真] VarChar(16),
  [甲方联系电话] VarChar(16),
  [收货地址] NVarChar(30),
  [收货人] NVarChar(4),
  [收货联系电话] NVarChar(16),
  [bi] Int,
  [部位ID] VarChar(20),
  [部位名称] NVarChar(20),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  [工程名称] NVarChar(64),
  [工程地点] NVarChar(30),
  [zi] SmallInt NOT NULL,
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10) NOT NULL,
  [附件] TinyInt,
  [大小] Int,
  [显示] Bit,
  [发出] Bit,
  [生效] Bit,
  [供方] Int,
  [资源] Int,
  [部项全称] NVarChar(200),
  CONSTRAINT [PK_询价单] PRIMARY KEY ([编号])
)
GO
CREATE TABLE dbo.[询价供方] (
  [单ID] Int NOT NULL,
  [序号] TinyInt NOT NULL,
  [供方ID] Int,
  [供方名称] NVarChar(24),
  [简称] NVarChar(4),
  [联系人] NVarChar(4),
  [联系电话] VarChar(16),
  [备注] NVarChar(32),
  [选中] Bit,
  [品牌] NVarChar(4),
  [ID] Int NOT NULL IDENTITY,
  CONSTRAINT [PK_询价供方] PRIMARY KEY ([单ID], [序号])
)
GO
CREATE TABLE dbo.[工程] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [名称] NVarChar(64),
  [简称] NVarChar(10),
  [开工日期] SmallDateTime,
  [竣工日期] SmallDateTime,
  [合同额] Money,
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_工程] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[分子] (
  [zi] SmallInt NOT NULL,
  [分子ID] VarChar(20) NOT NULL,
  [简称] NVarChar(10) NOT NULL,
  [名称] NVarChar(24),
  [组织ID] VarChar(20),
  CONSTRAINT [PK_分子] PRIMARY KEY ([zi])
)
GO
CREATE TABLE dbo.[职员] (
  [ID] Int NOT NULL IDENTITY,
  [姓名] NVarChar(4) NOT NULL,
  [PW] VarChar(20),
  [手机] VarChar(20),
  [岗位] NVarChar(10),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [组织ID] VarChar(20),
  [工程ID] Int,
  [工程简称] NVarChar(10),
  CONSTRAINT [PK_职员] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[供方] (
  [ID] Int NOT NULL IDENTITY,
  [gz] SmallInt NOT NULL,
  [编号] VarChar(10) NOT NULL,
  [日期] SmallDateTime NOT NULL,
  [名称] NVarChar(24),
  [类别] NVarChar(10),
  [开户行] NVarChar(30),
  [账号] VarChar(30),
  [税号] VarChar(20),
  [备注] NVarChar(64),
  [经办人] NVarChar(4),
  [部门] NVarChar(10),
  [分子ID] VarChar(20),
  [分子简称] NVarChar(10),
  [签批日期] SmallDateTime,
  [待签] Bit,
  [待签岗位] NVarChar(128),
  [附件] TinyInt,
  [大小] Int,
  CONSTRAINT [PK_供方] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[材料] (
  [ID] Int NOT NULL IDENTITY,
  [编号] VarChar(10) NOT NULL,
  [名称与规格] NVarChar(80),
  [单位] NVarChar(6),
  [单价] Money,
  CONSTRAINT [PK_材料] PRIMARY KEY ([ID])
)
GO
CREATE TABLE dbo.[结审] (
  [ID] Int NOT NULL IDENTITY,
  [单ID] Int NOT NULL,
  [序号] SmallInt NOT NULL,
  [资源编号] VarChar(10),
  [名称与规格] NVarChar(80),
  [单位] NVarChar(6),
  [数量] Money,
  [单价] Money,
  [合价] Money,
  [备注] NVarChar(32),
  CONSTRAINT [PK_结审] PRIMARY KEY ([单ID], [序号])
)
GO
-- 会话: one row per sign-in (gHhID)
CREATE TABLE dbo.[会话] (
  [ID] Int NOT NULL IDENTITY,
  [姓名] NVarChar(4) NOT NULL,
  [岗位] NVarChar(10),
  [登录时间] DateTime NOT NULL,
  CONSTRAINT [PK_会话] PRIMARY KEY ([ID])
)
GO
-- 环境: the install's settings; 注册单位 is the registered company name (HJBL2)
CREATE TABLE dbo.[环境] (
  [ID] Int NOT NULL,
  [注册单位] NVarChar(24),
  CONSTRAINT [PK_环境] PRIMARY KEY ([ID])
)
GO
-- 单据: the header of every document that goes through 签批, by (gz, ID); 工作.表 names its table
CREATE VIEW dbo.[单据] AS
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 工程简称, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 工程简称, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[作单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 工程简称, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[单请]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 工程简称, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[询价单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 工程简称, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[发票]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, NULL, 分子简称, 工程简称, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[合同变更]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 工程简称, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[结价]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, 工程简称, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[合同]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[收款发票]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[收款单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[证件]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[证件使用]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[文件]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[凭证]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, NULL, NULL, 合价, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[结审单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[印章]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[工程]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[供方]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, 分子ID, NULL, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[付审单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, NULL, 分子简称, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[印章使用]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, NULL, NULL, NULL, NULL, 附件, 大小, 签批日期, 待签, 待签岗位 FROM dbo.[资金计划]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, NULL, 分子简称, NULL, NULL, NULL, NULL, 签批日期, 待签, 待签岗位 FROM dbo.[发料单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, NULL, 分子简称, NULL, NULL, NULL, NULL, 签批日期, 待签, 待签岗位 FROM dbo.[收料单]
UNION ALL
SELECT gz, ID, 编号, 日期, 经办人, 部门, NULL, NULL, NULL, 合价, NULL, NULL, 签批日期, 待签, 待签岗位 FROM dbo.[材料计划]
GO
-- Unit tree of organisation @z: units (zg 0), their projects open between @d1 and @d3 (zg 1), their staff (zg 2).
-- A node's ID is its parent's ID, '.' (a project) or '-' (a staff member), its own key.
CREATE FUNCTION dbo.DwGc(@z varchar(20), @d1 smalldatetime, @d3 smalldatetime) RETURNS TABLE AS RETURN (
  SELECT CAST(NULL AS varchar(20)) AS PID, CAST(f.分子ID AS varchar(31)) AS ID, f.简称 AS 名称,
    CAST((SELECT COUNT(*) FROM dbo.工程 g WHERE g.分子ID = f.分子ID) AS int) AS 展开, CAST(0 AS int) AS zg
  FROM dbo.分子 f WHERE f.组织ID = @z
  UNION ALL
  SELECT CAST(g.分子ID AS varchar(20)), CAST(g.分子ID + '.' + CONVERT(varchar(10), g.ID) AS varchar(31)), ISNULL(g.简称, g.编号),
    CAST((SELECT COUNT(*) FROM dbo.职员 y WHERE y.工程ID = g.ID) AS int), CAST(1 AS int)
  FROM dbo.工程 g JOIN dbo.分子 f ON f.分子ID = g.分子ID
  WHERE f.组织ID = @z AND (g.开工日期 IS NULL OR g.开工日期 <= @d3) AND (g.竣工日期 IS NULL OR g.竣工日期 >= @d1)
  UNION ALL
  SELECT CAST(ISNULL(y.分子ID + '.' + CONVERT(varchar(10), y.工程ID), y.分子ID) AS varchar(20)),
    CAST(ISNULL(y.分子ID + '.' + CONVERT(varchar(10), y.工程ID), y.分子ID) + '-' + CONVERT(varchar(10), y.ID) AS varchar(31)), y.姓名,
    CAST(0 AS int), CAST(2 AS int)
  FROM dbo.职员 y JOIN dbo.分子 f ON f.分子ID = y.分子ID WHERE f.组织ID = @z
)
GO
-- Work-type menu for staff @Zy as position @Gw in unit @fz: the 工作 catalogue, with the count of steps waiting for @Gw.
CREATE PROCEDURE dbo.GzXz @Zy int, @Gw nvarchar(10), @fz varchar(23) AS
BEGIN
  SET NOCOUNT ON
  SELECT w.ID, w.PID, w.名称, w.原名, w.i, w.表, w.末级, w.可签, w.备注,
    CAST((SELECT COUNT(*) FROM dbo.签批 q JOIN dbo.单据 d ON d.gz = q.gz AND d.ID = q.单ID
          WHERE q.gz = w.i AND q.待签 = 1 AND q.岗位 = @Gw AND (d.分子ID = @fz OR d.分子ID IS NULL)) AS int) AS 待签,
    CAST(0 AS bit) AS 选中, CAST(CASE WHEN w.PID IS NULL THEN 1 ELSE 0 END AS bit) AS 展开
  FROM dbo.工作 w
  WHERE EXISTS (SELECT 1 FROM dbo.职员 y WHERE y.ID = @Zy)
  ORDER BY w.ID
END
GO
-- Builds the approval chain (签批) of document @di of work type @gz from the flow (流程) steps whose condition
-- is empty or found in @tj; the first step waits. Returns the number of steps, -1 for an unknown work type.
CREATE PROCEDURE dbo.iuQp @gz smallint, @di int, @tj varchar(100) AS
BEGIN
  SET NOCOUNT ON
  DECLARE @n int, @xh tinyint, @gw nvarchar(128), @tn nvarchar(8), @dq bit, @qp smalldatetime, @sql nvarchar(400)
  SELECT @tn = 表 FROM dbo.工作 WHERE i = @gz
  IF @tn IS NULL RETURN -1
  DELETE FROM dbo.签批 WHERE gz = @gz AND 单ID = @di
  INSERT INTO dbo.签批 (gz, 单ID, 序号, 岗位, 评审内容, 动作, 流转, 待签)
    SELECT gz, @di, 序号, 岗位, 评审内容, 动作, 流转, 0 FROM dbo.流程
    WHERE gz = @gz AND (条件 IS NULL OR 条件 = '' OR CHARINDEX(条件, @tj) > 0) ORDER BY 序号
  SET @n = @@ROWCOUNT
  SELECT @xh = MIN(序号) FROM dbo.签批 WHERE gz = @gz AND 单ID = @di
  UPDATE dbo.签批 SET 待签 = 1, 待签时间 = GETDATE() WHERE gz = @gz AND 单ID = @di AND 序号 = @xh
  SELECT @gw = STRING_AGG(岗位, ',') FROM dbo.签批 WHERE gz = @gz AND 单ID = @di AND 待签 = 1
  SET @dq = CASE WHEN @n > 0 THEN 1 ELSE 0 END
  IF @n = 0 SET @qp = GETDATE()
  SET @sql = N'UPDATE dbo.' + QUOTENAME(@tn) + N' SET 签批日期 = @qp, 待签 = @dq, 待签岗位 = @gw WHERE gz = @gz AND ID = @di'
  EXEC sp_executesql @sql, N'@qp smalldatetime, @dq bit, @gw nvarchar(128), @gz smallint, @di int', @qp = @qp, @dq = @dq, @gw = @gw, @gz = @gz, @di = @di
  RETURN @n
END
GO
-- Registers a sign-in of @xm as @gw: the session's number and the server's time. Returns 1 for an unknown name.
CREATE PROCEDURE dbo.gHhID @xm nvarchar(4), @gw nvarchar(10), @HhID int OUTPUT, @TimeLogin datetime OUTPUT AS
BEGIN
  SET NOCOUNT ON
  IF NOT EXISTS (SELECT 1 FROM dbo.职员 WHERE 姓名 = @xm) RETURN 1
  SET @TimeLogin = GETDATE()
  INSERT INTO dbo.会话 (姓名, 岗位, 登录时间) VALUES (@xm, @gw, @TimeLogin)
  SET @HhID = SCOPE_IDENTITY()
  RETURN 0
END
GO
-- The registered company name.
CREATE PROCEDURE dbo.HJBL2 @RegCN nvarchar(24) OUTPUT AS
BEGIN
  SET NOCOUNT ON
  SELECT @RegCN = 注册单位 FROM dbo.环境 WHERE ID = 1
  RETURN 0
END
GO
-- @xm signs step @i (签批.ID) with opinion @yj. The step must wait for signing unless @app allows signing ahead (跨步).
-- The lowest unsigned step waits next; when none is left the document's 签批日期 is set. @dt is the time signed,
-- NULL when nothing was signed; @DqGw the positions waiting now.
CREATE PROCEDURE dbo.QianYes @i int, @xm nvarchar(4), @DqGw nvarchar(128) OUTPUT, @dt datetime OUTPUT, @yj nvarchar(200), @app bit AS
BEGIN
  SET NOCOUNT ON
  DECLARE @gz smallint, @di int, @dq bit, @xh tinyint, @tn nvarchar(8), @qp smalldatetime, @sql nvarchar(400)
  SET @dt = NULL
  SET @DqGw = NULL
  SELECT @gz = gz, @di = 单ID, @dq = 待签 FROM dbo.签批 WHERE ID = @i AND 签字日期 IS NULL
  IF @gz IS NULL RETURN 1
  IF @dq = 0 AND ISNULL(@app, 0) = 0 RETURN 2
  SET @dt = GETDATE()
  UPDATE dbo.签批 SET 签字人 = @xm, 签字日期 = @dt, 签批意见 = @yj, 待签 = 0 WHERE ID = @i
  SELECT @xh = MIN(序号) FROM dbo.签批 WHERE gz = @gz AND 单ID = @di AND 签字日期 IS NULL
  UPDATE dbo.签批 SET 待签 = 1, 待签时间 = @dt WHERE gz = @gz AND 单ID = @di AND 序号 = @xh AND 待签 = 0
  SELECT @DqGw = STRING_AGG(岗位, ',') FROM dbo.签批 WHERE gz = @gz AND 单ID = @di AND 待签 = 1
  SET @dq = CASE WHEN @xh IS NULL THEN 0 ELSE 1 END
  IF @xh IS NULL SET @qp = @dt
  SELECT @tn = 表 FROM dbo.工作 WHERE i = @gz
  SET @sql = N'UPDATE dbo.' + QUOTENAME(@tn) + N' SET 签批日期 = @qp, 待签 = @dq, 待签岗位 = @gw WHERE gz = @gz AND ID = @di'
  EXEC sp_executesql @sql, N'@qp smalldatetime, @dq bit, @gw nvarchar(128), @gz smallint, @di int', @qp = @qp, @dq = @dq, @gw = @DqGw, @gz = @gz, @di = @di
  RETURN 0
END
GO
-- Takes a step back: on a signed step its signer @xm withdraws his signature (撤销); on a waiting step the document goes
-- back (打回) to the last signed step before it. That step waits again with the reason @yj; steps after it start over.
-- Signatures after it are cleared only when @app allows (跨步). @x2 is the 序号 that waits now, 0 when nothing changed.
CREATE PROCEDURE dbo.QianNo @i int, @xm nvarchar(4), @x2 tinyint OUTPUT, @DqGw nvarchar(128) OUTPUT, @yj nvarchar(200), @app bit AS
BEGIN
  SET NOCOUNT ON
  DECLARE @gz smallint, @di int, @xh tinyint, @qzr nvarchar(4), @dq bit, @t int, @tn nvarchar(8), @sql nvarchar(400)
  SET @x2 = 0
  SELECT @gz = gz, @di = 单ID, @xh = 序号, @qzr = 签字人, @dq = 待签 FROM dbo.签批 WHERE ID = @i
  IF @gz IS NULL RETURN 1
  IF @qzr IS NOT NULL
  BEGIN
    IF @qzr <> @xm RETURN 2
    SET @t = @i
  END
  ELSE
  BEGIN
    IF @dq = 0 RETURN 3
    SELECT TOP 1 @t = ID FROM dbo.签批 WHERE gz = @gz AND 单ID = @di AND 序号 < @xh AND 签字日期 IS NOT NULL ORDER BY 序号 DESC
    IF @t IS NULL RETURN 4
  END
  SELECT @xh = 序号, @DqGw = 岗位 FROM dbo.签批 WHERE ID = @t
  IF ISNULL(@app, 0) = 0 AND EXISTS (SELECT 1 FROM dbo.签批 WHERE gz = @gz AND 单ID = @di AND 序号 > @xh AND 签字日期 IS NOT NULL)
  BEGIN
    SET @DqGw = NULL
    RETURN 5
  END
  UPDATE dbo.签批 SET 签字人 = NULL, 签字日期 = NULL, 待签 = 0 WHERE gz = @gz AND 单ID = @di AND 序号 > @xh
  UPDATE dbo.签批 SET 签字人 = NULL, 签字日期 = NULL, 签批意见 = @yj, 待签 = 1, 待签时间 = GETDATE() WHERE ID = @t
  SET @x2 = @xh
  SELECT @tn = 表 FROM dbo.工作 WHERE i = @gz
  SET @sql = N'UPDATE dbo.' + QUOTENAME(@tn) + N' SET 签批日期 = NULL, 待签 = 1, 待签岗位 = @gw WHERE gz = @gz AND ID = @di'
  EXEC sp_executesql @sql, N'@gw nvarchar(128), @gz smallint, @di int', @gw = @DqGw, @gz = @gz, @di = @di
  RETURN 0
END
GO
-- The approval chain of document @di of work type @gz.
CREATE FUNCTION dbo.QianPi(@gz smallint, @di int) RETURNS TABLE AS RETURN (
  SELECT q.ID, q.序号, q.岗位, CAST(d.附件 AS tinyint) AS 附件, CAST(d.大小 AS int) AS 大小, q.评审内容, q.签批意见, q.签字人,
    CAST(d.经办人 AS nvarchar(4)) AS 经办人, CONVERT(char(16), q.签字日期, 120) AS 签字日期, q.待签, q.动作, q.存档意见
  FROM dbo.签批 q LEFT JOIN dbo.单据 d ON d.gz = q.gz AND d.ID = q.单ID
  WHERE q.gz = @gz AND q.单ID = @di
)
GO
-- Steps of position @gw, person @xm, unit @dw: @i = 1 waiting for @gw in unit @dw, 2 signed by @xm since @sj,
-- 3 waiting on documents @xm handles, dated since @sj.
CREATE FUNCTION dbo.QianDan(@gw nvarchar(10), @xm nvarchar(4), @dw nvarchar(10), @i tinyint, @sj smalldatetime) RETURNS TABLE AS RETURN (
  SELECT q.ID, q.单ID, q.序号, CONVERT(char(19), q.待签时间, 120) AS 待签时间, CONVERT(char(16), d.日期, 120) AS 日期,
    CAST(d.编号 AS varchar(20)) AS 编号, CAST(d.合价 AS money) AS 合价, q.岗位, q.签批意见, q.签字人, q.签字日期,
    CAST(d.经办人 AS nvarchar(4)) AS 经办人, CAST(d.部门 AS nvarchar(10)) AS 部门, CAST(d.工程简称 AS nvarchar(10)) AS 工程简称,
    CAST(d.分子简称 AS nvarchar(10)) AS 分子简称, q.gz AS 工作, w.名称 AS 工作名称, q.待签, q.流转
  FROM dbo.签批 q JOIN dbo.单据 d ON d.gz = q.gz AND d.ID = q.单ID JOIN dbo.工作 w ON w.i = q.gz
  WHERE (@i = 1 AND q.待签 = 1 AND q.岗位 = @gw AND (d.分子简称 = @dw OR d.分子简称 IS NULL))
     OR (@i = 2 AND q.签字人 = @xm AND q.签字日期 >= @sj)
     OR (@i = 3 AND q.待签 = 1 AND d.经办人 = @xm AND d.日期 >= @sj)
)
GO
-- Rows a new install needs: settings, the unit tree, departments and positions, staff who can sign in (password 123),
-- the work-type tree (工作: i is the work type gz, 表 its header table) and the approval flows of 文件 and 费用单.
-- Each staff member's first log day (职员日志) is the install's day: the staff log (Home/rZyRz) goes on from the newest.
INSERT INTO dbo.环境 (ID, 注册单位) VALUES (1, N'演示公司')
INSERT INTO dbo.分子 (zi, 分子ID, 简称, 名称, 组织ID) VALUES (1, '0101', N'总部', N'总部', '01'), (2, '0102', N'一分公司', N'第一分公司', '01')
INSERT INTO dbo.部门 (名称, 分子ID) VALUES (N'办公室', '0101'), (N'财务部', '0101'), (N'工程部', '0102')
INSERT INTO dbo.岗位 (名称, 部门, 分子ID) VALUES (N'经理', N'办公室', '0101'), (N'办公室主任', N'办公室', '0101'), (N'会计', N'财务部', '0101'), (N'项目经理', N'工程部', '0102')
INSERT INTO dbo.职员 (姓名, PW, 手机, 岗位, 部门, 分子ID, 分子简称, 组织ID) VALUES
  (N'张三', '123', NULL, N'经理', N'办公室', '0101', N'总部', '01'),
  (N'李四', '123', NULL, N'办公室主任', N'办公室', '0101', N'总部', '01'),
  (N'王五', '123', NULL, N'会计', N'财务部', '0101', N'总部', '01')
INSERT INTO dbo.职员日志 (日期, 职员ID, 姓名) SELECT CONVERT(smalldatetime, CONVERT(char(10), GETDATE(), 120), 120), ID, 姓名 FROM dbo.职员
INSERT INTO dbo.职员岗位 (姓名, 序号, 岗位, zi, 职员ID, 分子ID, 分子简称, 部门, 组织ID, 组织名称, 开资) VALUES
  (N'张三', 1, N'项目经理', 2, 1, '0102', N'一分公司', N'工程部', '01', N'集团', 0)
INSERT INTO dbo.账套 (ID, 名称, 分子ID) VALUES (1, N'总部账套', '0101')
INSERT INTO dbo.工作 (ID, PID, 名称, 原名, i, 表, 末级, 可签) VALUES
  ('01', NULL, N'行政', N'行政', 1, NULL, 0, 0),
  ('0101', '01', N'文件', N'文件', 11, N'文件', 1, 1),
  ('0102', '01', N'印章', N'印章', 12, N'印章', 1, 1),
  ('0103', '01', N'印章使用', N'印章使用', 13, N'印章使用', 1, 1),
  ('0104', '01', N'证件', N'证件', 14, N'证件', 1, 1),
  ('0105', '01', N'证件使用', N'证件使用', 15, N'证件使用', 1, 1),
  ('02', NULL, N'工程', N'工程', 2, NULL, 0, 0),
  ('0201', '02', N'工程', N'工程', 21, N'工程', 1, 1),
  ('0202', '02', N'供方', N'供方', 22, N'供方', 1, 1),
  ('0203', '02', N'合同', N'合同', 23, N'合同', 1, 1),
  ('0204', '02', N'合同变更', N'合同变更', 24, N'合同变更', 1, 1),
  ('0205', '02', N'询价单', N'询价单', 25, N'询价单', 1, 1),
  ('03', NULL, N'物资', N'物资', 3, NULL, 0, 0),
  ('0301', '03', N'材料计划', N'材料计划', 31, N'材料计划', 1, 1),
  ('0302', '03', N'收料单', N'收料单', 32, N'收料单', 1, 1),
  ('0303', '03', N'发料单', N'发料单', 33, N'发料单', 1, 1),
  ('04', NULL, N'财务', N'财务', 4, NULL, 0, 0),
  ('0401', '04', N'资金计划', N'资金计划', 41, N'资金计划', 1, 1),
  ('0402', '04', N'付审单', N'付审单', 42, N'付审单', 1, 1),
  ('0403', '04', N'结审单', N'结审单', 43, N'结审单', 1, 1),
  ('0404', '04', N'发票', N'发票', 44, N'发票', 1, 1),
  ('0405', '04', N'结价', N'结价', 45, N'结价', 1, 1),
  ('0406', '04', N'凭证', N'凭证', 46, N'凭证', 1, 1),
  ('0407', '04', N'收款单', N'收款单', 47, N'收款单', 1, 1),
  ('0408', '04', N'收款发票', N'收款发票', 48, N'收款发票', 1, 1),
  ('05', NULL, N'事务', N'事务', 5, NULL, 0, 0),
  ('0501', '05', N'费用单', N'单', 51, N'单', 1, 1),
  ('0502', '05', N'请示单', N'单请', 52, N'单请', 1, 1),
  ('0503', '05', N'作业单', N'作单', 53, N'作单', 1, 1)
INSERT INTO dbo.流程 (gz, 序号, 岗位, 评审内容, 条件, 动作, 流转) VALUES
  (11, 1, N'办公室主任', N'审核', NULL, NULL, 1), (11, 2, N'经理', N'签发', NULL, NULL, 0),
  (51, 1, N'会计', N'审核', NULL, NULL, 1), (51, 2, N'经理', N'审批', NULL, NULL, 0)
GO
