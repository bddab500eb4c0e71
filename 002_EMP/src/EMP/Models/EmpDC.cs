/*
 * LINQ to SQL data context that reads the same DefaultConnection connection string as
 * ApplicationDbContext, exposing one Table<T> property per mapped entity and wrapping database
 * functions and stored procedures as methods. Table properties and the composable functions return
 * deferred queries that run only when enumerated, while the procedure wrappers execute at once
 * through ExecuteMethodCall. Members resolve their mapping through the static attribute-based
 * mapping source, so the Table, Column, Function and Parameter attributes are what tie the C#
 * names to database objects. Inserts, updates and deletes made through the tables reach the
 * database only when SubmitChanges is called on the instance.
 */
using System;
using System.Configuration;
using System.Data;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;

namespace Emp.Models
{
	/// <summary>
	/// The Name is used by CreateDatabase when the connection string names no database; at run time
	/// the connection string decides which database is opened.
	/// </summary>
	[global::System.Data.Linq.Mapping.DatabaseAttribute(Name="c9b12")]
	public class EmpDC : System.Data.Linq.DataContext
	{
		/// <summary>
		/// AttributeMappingSource reads the mapping from the attributes on this class and the
		/// entity types; keeping one static instance lets every context built without a
		/// mappingSource argument reuse that metadata instead of rebuilding it.
		/// </summary>
		private static System.Data.Linq.Mapping.MappingSource mappingSource = new AttributeMappingSource();
		
		/// <summary>
		/// Looks up the DefaultConnection entry in the application's configuration at construction,
		/// so that entry must exist before a context is created this way.
		/// </summary>
		public EmpDC() : 
				base(global::System.Configuration.ConfigurationManager.ConnectionStrings["DefaultConnection"].ConnectionString, mappingSource)
		{
		}
		
		public EmpDC(string connection) : 
				base(connection, mappingSource)
		{
		}
		
		/// <summary>
		/// Uses a connection the caller supplies; if it is closed, the context opens it for each
		/// operation and closes it again, and an already open connection is left open.
		/// </summary>
		public EmpDC(System.Data.IDbConnection connection) : 
				base(connection, mappingSource)
		{
		}
		
		/// <summary>
		/// The parameter shadows the static mappingSource field, so the caller's mapping source
		/// replaces the attribute-based one for this instance.
		/// </summary>
		public EmpDC(string connection, System.Data.Linq.Mapping.MappingSource mappingSource) : 
				base(connection, mappingSource)
		{
		}
		
		public EmpDC(System.Data.IDbConnection connection, System.Data.Linq.Mapping.MappingSource mappingSource) : 
				base(connection, mappingSource)
		{
		}
		
		/// <summary>
		/// GetTable&lt;T&gt; hands back the context's table for the entity type; reading this
		/// property runs no query, and a LINQ query over it is translated to SQL only when
		/// enumerated.
		/// </summary>
		public System.Data.Linq.Table<流程> 流程
		{
			get
			{
				return this.GetTable<流程>();
			}
		}
		
		public System.Data.Linq.Table<职员岗位> 职员岗位
		{
			get
			{
				return this.GetTable<职员岗位>();
			}
		}
		
		public System.Data.Linq.Table<部门> 部门
		{
			get
			{
				return this.GetTable<部门>();
			}
		}
		
		public System.Data.Linq.Table<岗位> 岗位
		{
			get
			{
				return this.GetTable<岗位>();
			}
		}
		
		public System.Data.Linq.Table<单细> 单细
		{
			get
			{
				return this.GetTable<单细>();
			}
		}
		
		public System.Data.Linq.Table<附件> 附件
		{
			get
			{
				return this.GetTable<附件>();
			}
		}
		
		public System.Data.Linq.Table<单> 单
		{
			get
			{
				return this.GetTable<单>();
			}
		}
		
		public System.Data.Linq.Table<工作> 工作
		{
			get
			{
				return this.GetTable<工作>();
			}
		}
		
		public System.Data.Linq.Table<发票> 发票
		{
			get
			{
				return this.GetTable<发票>();
			}
		}
		
		public System.Data.Linq.Table<证件> 证件
		{
			get
			{
				return this.GetTable<证件>();
			}
		}
		
		public System.Data.Linq.Table<证件使用> 证件使用
		{
			get
			{
				return this.GetTable<证件使用>();
			}
		}
		
		public System.Data.Linq.Table<证件使用C> 证件使用C
		{
			get
			{
				return this.GetTable<证件使用C>();
			}
		}
		
		public System.Data.Linq.Table<作单> 作单
		{
			get
			{
				return this.GetTable<作单>();
			}
		}
		
		public System.Data.Linq.Table<文件> 文件
		{
			get
			{
				return this.GetTable<文件>();
			}
		}
		
		public System.Data.Linq.Table<文员> 文员
		{
			get
			{
				return this.GetTable<文员>();
			}
		}
		
		public System.Data.Linq.Table<单请> 单请
		{
			get
			{
				return this.GetTable<单请>();
			}
		}
		
		public System.Data.Linq.Table<单请C> 单请C
		{
			get
			{
				return this.GetTable<单请C>();
			}
		}
		
		public System.Data.Linq.Table<收料> 收料
		{
			get
			{
				return this.GetTable<收料>();
			}
		}
		
		public System.Data.Linq.Table<发料> 发料
		{
			get
			{
				return this.GetTable<发料>();
			}
		}
		
		public System.Data.Linq.Table<计划资源> 计划资源
		{
			get
			{
				return this.GetTable<计划资源>();
			}
		}
		
		public System.Data.Linq.Table<合同变更> 合同变更
		{
			get
			{
				return this.GetTable<合同变更>();
			}
		}
		
		public System.Data.Linq.Table<合同签订> 合同签订
		{
			get
			{
				return this.GetTable<合同签订>();
			}
		}
		
		public System.Data.Linq.Table<合同停租> 合同停租
		{
			get
			{
				return this.GetTable<合同停租>();
			}
		}
		
		public System.Data.Linq.Table<付审> 付审
		{
			get
			{
				return this.GetTable<付审>();
			}
		}
		
		public System.Data.Linq.Table<结价> 结价
		{
			get
			{
				return this.GetTable<结价>();
			}
		}
		
		public System.Data.Linq.Table<签批> 签批
		{
			get
			{
				return this.GetTable<签批>();
			}
		}
		
		public System.Data.Linq.Table<账套> 账套
		{
			get
			{
				return this.GetTable<账套>();
			}
		}
		
		public System.Data.Linq.Table<账套科目> 账套科目
		{
			get
			{
				return this.GetTable<账套科目>();
			}
		}
		
		public System.Data.Linq.Table<凭证> 凭证
		{
			get
			{
				return this.GetTable<凭证>();
			}
		}
		
		public System.Data.Linq.Table<凭证C> 凭证C
		{
			get
			{
				return this.GetTable<凭证C>();
			}
		}
		
		public System.Data.Linq.Table<职员日志> 职员日志
		{
			get
			{
				return this.GetTable<职员日志>();
			}
		}
		
		public System.Data.Linq.Table<计划资金> 计划资金
		{
			get
			{
				return this.GetTable<计划资金>();
			}
		}
		
		public System.Data.Linq.Table<付审单> 付审单
		{
			get
			{
				return this.GetTable<付审单>();
			}
		}
		
		public System.Data.Linq.Table<合同> 合同
		{
			get
			{
				return this.GetTable<合同>();
			}
		}
		
		public System.Data.Linq.Table<发料单> 发料单
		{
			get
			{
				return this.GetTable<发料单>();
			}
		}
		
		public System.Data.Linq.Table<资金计划> 资金计划
		{
			get
			{
				return this.GetTable<资金计划>();
			}
		}
		
		public System.Data.Linq.Table<收料单> 收料单
		{
			get
			{
				return this.GetTable<收料单>();
			}
		}
		
		public System.Data.Linq.Table<材料计划> 材料计划
		{
			get
			{
				return this.GetTable<材料计划>();
			}
		}
		
		public System.Data.Linq.Table<收款发票> 收款发票
		{
			get
			{
				return this.GetTable<收款发票>();
			}
		}
		
		public System.Data.Linq.Table<收款单C> 收款单C
		{
			get
			{
				return this.GetTable<收款单C>();
			}
		}
		
		public System.Data.Linq.Table<收款单> 收款单
		{
			get
			{
				return this.GetTable<收款单>();
			}
		}
		
		public System.Data.Linq.Table<结审单> 结审单
		{
			get
			{
				return this.GetTable<结审单>();
			}
		}
		
		public System.Data.Linq.Table<印章> 印章
		{
			get
			{
				return this.GetTable<印章>();
			}
		}
		
		public System.Data.Linq.Table<印章使用> 印章使用
		{
			get
			{
				return this.GetTable<印章使用>();
			}
		}
		
		public System.Data.Linq.Table<印章使用C> 印章使用C
		{
			get
			{
				return this.GetTable<印章使用C>();
			}
		}
		
		public System.Data.Linq.Table<询价单> 询价单
		{
			get
			{
				return this.GetTable<询价单>();
			}
		}
		
		public System.Data.Linq.Table<询价供方> 询价供方
		{
			get
			{
				return this.GetTable<询价供方>();
			}
		}
		
		public System.Data.Linq.Table<工程> 工程
		{
			get
			{
				return this.GetTable<工程>();
			}
		}
		
		public System.Data.Linq.Table<分子> 分子
		{
			get
			{
				return this.GetTable<分子>();
			}
		}
		
		public System.Data.Linq.Table<职员> 职员
		{
			get
			{
				return this.GetTable<职员>();
			}
		}
		
		public System.Data.Linq.Table<供方> 供方
		{
			get
			{
				return this.GetTable<供方>();
			}
		}
		
		public System.Data.Linq.Table<材料> 材料
		{
			get
			{
				return this.GetTable<材料>();
			}
		}
		
		public System.Data.Linq.Table<结审> 结审
		{
			get
			{
				// Like every table property here, this works only while the entity type carries a
				// TableAttribute; GetTable throws for an unmapped type.
				return this.GetTable<结审>();
			}
		}
		
		/// <summary>
		/// IsComposable marks dbo.DwGc as a table-valued function, so callers can add Where,
		/// OrderBy or joins and the whole expression runs as one SQL statement. d1 and d3 are sent
		/// as SmallDateTime, which SQL Server accepts only from 1900-01-01 through 2079-06-06 and
		/// rounds to the minute.
		/// </summary>
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.DwGc", IsComposable=true)]
		public IQueryable<DwGcResult> DwGc([global::System.Data.Linq.Mapping.ParameterAttribute(DbType="VarChar(20)")] string z, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="SmallDateTime")] System.Nullable<System.DateTime> d1, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="SmallDateTime")] System.Nullable<System.DateTime> d3)
		{
			// GetCurrentMethod lets LINQ to SQL find this method's FunctionAttribute and
			// ParameterAttributes; parameters without a Name, such as z, are passed under their C#
			// names, so renaming them changes the SQL parameter names.
			return this.CreateMethodCallQuery<DwGcResult>(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), z, d1, d3);
		}
		
		/// <summary>
		/// A stored procedure rather than a function: ExecuteMethodCall runs it immediately, and Zy
		/// and Gw are bound by the names in their attributes while fz keeps its own name.
		/// </summary>
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.GzXz")]
		public ISingleResult<GzXzResult> GzXz([global::System.Data.Linq.Mapping.ParameterAttribute(Name="Zy", DbType="Int")] System.Nullable<int> zy, [global::System.Data.Linq.Mapping.ParameterAttribute(Name="Gw", DbType="NVarChar(10)")] string gw, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="VarChar(23)")] string fz)
		{
			IExecuteResult result = this.ExecuteMethodCall(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), zy, gw, fz);
			// The result set comes back as an ISingleResult, which can be enumerated only once;
			// copy it to a list if it must be read twice.
			return ((ISingleResult<GzXzResult>)(result.ReturnValue));
		}
		
		/// <summary>
		/// Returns the procedure's RETURN status rather than a result set, read through the Int
		/// return parameter attribute.
		/// </summary>
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.iuQp")]
		[return: global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")]
		public int iuQp([global::System.Data.Linq.Mapping.ParameterAttribute(DbType="SmallInt")] System.Nullable<short> gz, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")] System.Nullable<int> di, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="VarChar(100)")] string tj)
		{
			IExecuteResult result = this.ExecuteMethodCall(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), gz, di, tj);
			return ((int)(result.ReturnValue));
		}
		
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.gHhID")]
		[return: global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")]
		public int gHhID([global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(4)")] string xm, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(10)")] string gw, [global::System.Data.Linq.Mapping.ParameterAttribute(Name="HhID", DbType="Int")] ref System.Nullable<int> hhID, [global::System.Data.Linq.Mapping.ParameterAttribute(Name="TimeLogin", DbType="DateTime")] ref System.Nullable<System.DateTime> timeLogin)
		{
			// hhID and timeLogin are passed in with their current values and, being ref
			// parameters, are mapped as OUTPUT parameters.
			IExecuteResult result = this.ExecuteMethodCall(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), xm, gw, hhID, timeLogin);
			// GetParameterValue takes the position in this method's parameter list from 0: xm is 0
			// and gw 1, so hhID is 2 and timeLogin 3; the ref arguments are overwritten with what
			// the procedure set.
			hhID = ((System.Nullable<int>)(result.GetParameterValue(2)));
			timeLogin = ((System.Nullable<System.DateTime>)(result.GetParameterValue(3)));
			return ((int)(result.ReturnValue));
		}
		
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.HJBL2")]
		[return: global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")]
		public int HJBL2([global::System.Data.Linq.Mapping.ParameterAttribute(Name="RegCN", DbType="NVarChar(24)")] ref string regCN)
		{
			IExecuteResult result = this.ExecuteMethodCall(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), regCN);
			// regCN is both input and OUTPUT; index 0 because it is the only parameter, and the
			// caller's string is replaced by the value the procedure leaves in RegCN.
			regCN = ((string)(result.GetParameterValue(0)));
			return ((int)(result.ReturnValue));
		}
		
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.QianYes")]
		[return: global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")]
		public int QianYes([global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")] System.Nullable<int> i, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(4)")] string xm, [global::System.Data.Linq.Mapping.ParameterAttribute(Name="DqGw", DbType="NVarChar(128)")] ref string dqGw, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="DateTime")] ref System.Nullable<System.DateTime> dt, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(200)")] string yj, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Bit")] System.Nullable<bool> app)
		{
			IExecuteResult result = this.ExecuteMethodCall(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), i, xm, dqGw, dt, yj, app);
			// dqGw sits third (i 0, xm 1, dqGw 2) and dt fourth, hence indexes 2 and 3.
			dqGw = ((string)(result.GetParameterValue(2)));
			dt = ((System.Nullable<System.DateTime>)(result.GetParameterValue(3)));
			return ((int)(result.ReturnValue));
		}
		
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.QianNo")]
		[return: global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")]
		public int QianNo([global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")] System.Nullable<int> i, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(4)")] string xm, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="TinyInt")] ref System.Nullable<byte> x2, [global::System.Data.Linq.Mapping.ParameterAttribute(Name="DqGw", DbType="NVarChar(128)")] ref string dqGw, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(200)")] string yj, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Bit")] System.Nullable<bool> app)
		{
			// Same call shape as QianYes but the ref parameters differ: x2 is third and dqGw
			// fourth, so here dqGw is read from index 3, not 2; reordering parameters in either
			// signature requires changing these indexes to match.
			IExecuteResult result = this.ExecuteMethodCall(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), i, xm, x2, dqGw, yj, app);
			x2 = ((System.Nullable<byte>)(result.GetParameterValue(2)));
			dqGw = ((string)(result.GetParameterValue(3)));
			return ((int)(result.ReturnValue));
		}
		
		/// <summary>
		/// Composable like DwGc, so the call builds a deferred query whose SQL runs only when the
		/// result is enumerated; gz is sent as SmallInt and di as Int.
		/// </summary>
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.QianPi", IsComposable=true)]
		public IQueryable<QianPiResult> QianPi([global::System.Data.Linq.Mapping.ParameterAttribute(DbType="SmallInt")] System.Nullable<short> gz, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="Int")] System.Nullable<int> di)
		{
			return this.CreateMethodCallQuery<QianPiResult>(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), gz, di);
		}
		
		[global::System.Data.Linq.Mapping.FunctionAttribute(Name="dbo.QianDan", IsComposable=true)]
		public IQueryable<QianDanResult> QianDan([global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(10)")] string gw, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(4)")] string xm, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="NVarChar(10)")] string dw, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="TinyInt")] System.Nullable<byte> i, [global::System.Data.Linq.Mapping.ParameterAttribute(DbType="SmallDateTime")] System.Nullable<System.DateTime> sj)
		{
			// Five inputs and no OUTPUT parameters; i is a TinyInt (0 to 255) and sj is
			// SmallDateTime with the same range and minute rounding as the dates of DwGc.
			return this.CreateMethodCallQuery<QianDanResult>(this, ((MethodInfo)(MethodInfo.GetCurrentMethod())), gw, xm, dw, i, sj);
		}
	}
}
