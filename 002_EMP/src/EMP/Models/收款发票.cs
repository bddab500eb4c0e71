/*
 * Maps one row of the dbo.收款发票 table to a LINQ to SQL entity. Each column property wraps a private
 * backing field named by its ColumnAttribute Storage setting. Every setter first compares the
 * incoming value with the stored one. Only when they differ does it raise PropertyChanging, write
 * the field, and then raise PropertyChanged with the property's name. Through the
 * INotifyPropertyChanging half of that pair, a DataContext learns which entities were modified, so
 * SubmitChanges only issues UPDATEs for them. The row identity is the composite key gz plus 编号,
 * while ID is filled in by the database.
 */
namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	/// <summary>
	/// The DataContext builds every SELECT, INSERT, UPDATE and DELETE for this type against the
	/// table named here, so the name must match the database schema exactly, including the dbo
	/// schema prefix.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.收款发票")]
	public class 收款发票 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		/// <summary>
		/// One shared instance serves every setter, so no allocation happens per change. Because it
		/// carries an empty property name, a PropertyChanging listener can tell that the entity is
		/// about to change but not which property.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// These fields are the Storage targets named in the column attributes. When LINQ to SQL
		/// materializes a row it writes them directly, bypassing the setters, so loading from the
		/// database raises no change events and marks nothing as modified.
		/// </summary>
		private int _ID;
		
		private System.DateTime _日期;
		
		private short _gz;
		
		private string _编号;
		
		private string _分子名称;
		
		private string _工程名称;
		
		private string _工程类型;
		
		private string _工程地点;
		
		private System.Nullable<decimal> _合同金额;
		
		private string _计税方法;
		
		private System.Nullable<System.DateTime> _开工日期;
		
		private System.Nullable<System.DateTime> _竣工日期;
		
		private string _开工备案;
		
		private string _国税备案;
		
		private string _发票类型;
		
		private System.Nullable<decimal> _税率;
		
		private string _总包分包;
		
		private string _本次分包;
		
		private string _收款银行;
		
		private string _收款账号;
		
		private System.Nullable<decimal> _合价;
		
		private System.Nullable<decimal> _累计;
		
		private System.Nullable<short> _分包抵扣张数;
		
		private System.Nullable<decimal> _分包抵扣金额;
		
		private System.Nullable<decimal> _累计分包抵扣张数;
		
		private System.Nullable<decimal> _累计分包抵扣金额;
		
		private string _发票号;
		
		private string _外管证号;
		
		private string _城费方式;
		
		private System.Nullable<decimal> _跨区计税;
		
		private System.Nullable<decimal> _跨区税率;
		
		private System.Nullable<decimal> _跨区税额;
		
		private System.Nullable<decimal> _跨省计税;
		
		private System.Nullable<decimal> _跨省税率;
		
		private System.Nullable<decimal> _跨省税额;
		
		private string _客户名称;
		
		private string _客户地址;
		
		private string _客户电话;
		
		private string _客户税号;
		
		private string _客户银行;
		
		private string _客户账号;
		
		private string _开票内容;
		
		private System.Nullable<decimal> _管率1;
		
		private System.Nullable<decimal> _管费1;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private System.Nullable<bool> _发出;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<bool> _显示;
		
		private short _zi;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<int> _工程ID;
		
		private string _税费单号;
		
		private System.Nullable<int> _税费ID;
		
		private string _内容类别;
		
		private string _收款单号;
		
		private System.Nullable<int> _收款ID;
		
		private System.Nullable<bool> _生效;
		
		private System.Nullable<byte> _ZDJB;
		
		private string _领取人;
		
		private System.Nullable<System.DateTime> _领取日期;
		
		private string _快递地址;
		
		private string _接收人;
		
		private string _接收人手机;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _税额;
		
		private System.Nullable<bool> _zzs;

		/// <summary>
		/// The parameterless constructor lets LINQ to SQL create instances while reading query
		/// results. A new instance starts with CLR defaults: 0 for the short and int fields,
		/// DateTime.MinValue for 日期, and null for every string and Nullable field.
		/// </summary>
		public 收款发票()
		{
		}
		
		/// <summary>
		/// IsDbGenerated keeps this column out of the INSERT statement, so a value assigned by code
		/// is not sent. AutoSync.Always makes LINQ to SQL read the column back after each insert
		/// and update, refreshing _ID. ID is not part of the primary key, so the identity cache
		/// keys on gz and 编号 instead.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
		public int ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				// Assigning the value already stored returns without raising either event, so the
				// entity is not reported as changed and no UPDATE results from it.
				if ((this._ID != value))
				{
					// PropertyChanging must fire before the field is overwritten, so a change
					// tracker listening to it still sees the old value.
					this.SendPropertyChanging();
					this._ID = value;
					// The name passed here must match the property name exactly. A listener such
					// as a data-binding source looks the property up by this string, so renaming a
					// property without changing the literal breaks those listeners silently.
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime only holds dates from 1900-01-01 through 2079-06-06, rounded to the
		/// minute. A new instance whose 日期 was never set still holds DateTime.MinValue, which is
		/// outside that range, so inserting it fails on the server. Likewise 14:30:45 is stored and
		/// read back as 14:31.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				// DateTime equality compares ticks, so a value differing only in seconds still
				// counts as a change here, even though the database may store both values as the
				// same minute.
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// gz and 编号 together form the primary key. The DataContext uses them to find an already
		/// loaded instance for a row and in the WHERE clause of updates and deletes. Changing
		/// either one on an entity the context already tracks is rejected when changes are
		/// submitted, so a new key means a new row.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		/// <summary>
		/// CanBeNull=false and NOT NULL mean null is rejected for this key column. VarChar(10) is
		/// non-Unicode and limited to ten characters, so a longer value or characters outside the
		/// server code page do not survive the round trip.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false, IsPrimaryKey=true)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				// String != compares the text by value, so assigning an equal string from another
				// instance is not a change. Null and the empty string differ, so switching between
				// them raises both events.
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		/// <summary>
		/// NVarChar columns store Unicode text. The number in parentheses is the character limit
		/// the server enforces on insert or update; the setter itself does not check length. For
		/// example, 分子名称 accepts at most 24 characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子名称", DbType="NVarChar(24)")]
		public string 分子名称
		{
			get
			{
				return this._分子名称;
			}
			set
			{
				if ((this._分子名称 != value))
				{
					this.SendPropertyChanging();
					this._分子名称 = value;
					this.SendPropertyChanged("分子名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程名称", DbType="NVarChar(64)")]
		public string 工程名称
		{
			get
			{
				return this._工程名称;
			}
			set
			{
				if ((this._工程名称 != value))
				{
					this.SendPropertyChanging();
					this._工程名称 = value;
					this.SendPropertyChanged("工程名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程类型", DbType="NVarChar(8)")]
		public string 工程类型
		{
			get
			{
				return this._工程类型;
			}
			set
			{
				if ((this._工程类型 != value))
				{
					this.SendPropertyChanging();
					this._工程类型 = value;
					this.SendPropertyChanged("工程类型");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程地点", DbType="NVarChar(30)")]
		public string 工程地点
		{
			get
			{
				return this._工程地点;
			}
			set
			{
				if ((this._工程地点 != value))
				{
					this.SendPropertyChanging();
					this._工程地点 = value;
					this.SendPropertyChanged("工程地点");
				}
			}
		}
		
		/// <summary>
		/// Money keeps four decimal places, so a decimal such as 1234.56789 is stored and read back
		/// as 1234.5679. Money has a fixed range of about plus or minus 922 trillion; a decimal
		/// outside it fails when submitted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同金额", DbType="Money")]
		public System.Nullable<decimal> 合同金额
		{
			get
			{
				return this._合同金额;
			}
			set
			{
				// Lifted != on Nullable<decimal> treats two nulls as equal and null as unequal to
				// any value, including 0. Clearing an amount to null, or changing it from null to
				// 0, therefore counts as a change.
				if ((this._合同金额 != value))
				{
					this.SendPropertyChanging();
					this._合同金额 = value;
					this.SendPropertyChanged("合同金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计税方法", DbType="NVarChar(8)")]
		public string 计税方法
		{
			get
			{
				return this._计税方法;
			}
			set
			{
				if ((this._计税方法 != value))
				{
					this.SendPropertyChanging();
					this._计税方法 = value;
					this.SendPropertyChanged("计税方法");
				}
			}
		}
		
		/// <summary>
		/// This column and 竣工日期 are nullable SmallDateTime, so null is allowed, but any value set
		/// must still fall within the SmallDateTime range and is rounded to the minute.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开工日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 开工日期
		{
			get
			{
				return this._开工日期;
			}
			set
			{
				if ((this._开工日期 != value))
				{
					this.SendPropertyChanging();
					this._开工日期 = value;
					this.SendPropertyChanged("开工日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_竣工日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 竣工日期
		{
			get
			{
				return this._竣工日期;
			}
			set
			{
				if ((this._竣工日期 != value))
				{
					this.SendPropertyChanging();
					this._竣工日期 = value;
					this.SendPropertyChanged("竣工日期");
				}
			}
		}
		
		/// <summary>
		/// NVarChar(1) columns such as this one, 国税备案, 总包分包 and 本次分包 hold a single character or
		/// null; a longer string fails when saved.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开工备案", DbType="NVarChar(1)")]
		public string 开工备案
		{
			get
			{
				return this._开工备案;
			}
			set
			{
				if ((this._开工备案 != value))
				{
					this.SendPropertyChanging();
					this._开工备案 = value;
					this.SendPropertyChanged("开工备案");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_国税备案", DbType="NVarChar(1)")]
		public string 国税备案
		{
			get
			{
				return this._国税备案;
			}
			set
			{
				if ((this._国税备案 != value))
				{
					this.SendPropertyChanging();
					this._国税备案 = value;
					this.SendPropertyChanged("国税备案");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票类型", DbType="NVarChar(8)")]
		public string 发票类型
		{
			get
			{
				return this._发票类型;
			}
			set
			{
				if ((this._发票类型 != value))
				{
					this.SendPropertyChanging();
					this._发票类型 = value;
					this.SendPropertyChanged("发票类型");
				}
			}
		}
		
		/// <summary>
		/// 税率 is stored in a Money column, so it keeps four decimal places: 0.09 survives
		/// unchanged, but 0.123456 comes back as 0.1235.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税率", DbType="Money")]
		public System.Nullable<decimal> 税率
		{
			get
			{
				return this._税率;
			}
			set
			{
				if ((this._税率 != value))
				{
					this.SendPropertyChanging();
					this._税率 = value;
					this.SendPropertyChanged("税率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_总包分包", DbType="NVarChar(1)")]
		public string 总包分包
		{
			get
			{
				return this._总包分包;
			}
			set
			{
				if ((this._总包分包 != value))
				{
					this.SendPropertyChanging();
					this._总包分包 = value;
					this.SendPropertyChanged("总包分包");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本次分包", DbType="NVarChar(1)")]
		public string 本次分包
		{
			get
			{
				return this._本次分包;
			}
			set
			{
				if ((this._本次分包 != value))
				{
					this.SendPropertyChanging();
					this._本次分包 = value;
					this.SendPropertyChanged("本次分包");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收款银行", DbType="NVarChar(32)")]
		public string 收款银行
		{
			get
			{
				return this._收款银行;
			}
			set
			{
				if ((this._收款银行 != value))
				{
					this.SendPropertyChanging();
					this._收款银行 = value;
					this.SendPropertyChanged("收款银行");
				}
			}
		}
		
		/// <summary>
		/// 收款账号 and the other VarChar columns are non-Unicode, unlike the NVarChar ones, so they
		/// suit plain digits and Latin characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收款账号", DbType="VarChar(30)")]
		public string 收款账号
		{
			get
			{
				return this._收款账号;
			}
			set
			{
				if ((this._收款账号 != value))
				{
					this.SendPropertyChanging();
					this._收款账号 = value;
					this.SendPropertyChanged("收款账号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计", DbType="Money")]
		public System.Nullable<decimal> 累计
		{
			get
			{
				return this._累计;
			}
			set
			{
				if ((this._累计 != value))
				{
					this.SendPropertyChanging();
					this._累计 = value;
					this.SendPropertyChanged("累计");
				}
			}
		}
		
		/// <summary>
		/// SmallInt maps to short?, limiting the value to -32768 through 32767.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分包抵扣张数", DbType="SmallInt")]
		public System.Nullable<short> 分包抵扣张数
		{
			get
			{
				return this._分包抵扣张数;
			}
			set
			{
				if ((this._分包抵扣张数 != value))
				{
					this.SendPropertyChanging();
					this._分包抵扣张数 = value;
					this.SendPropertyChanged("分包抵扣张数");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分包抵扣金额", DbType="Money")]
		public System.Nullable<decimal> 分包抵扣金额
		{
			get
			{
				return this._分包抵扣金额;
			}
			set
			{
				if ((this._分包抵扣金额 != value))
				{
					this.SendPropertyChanging();
					this._分包抵扣金额 = value;
					this.SendPropertyChanged("分包抵扣金额");
				}
			}
		}
		
		/// <summary>
		/// Unlike 分包抵扣张数, which is a short?, this column is declared Money and mapped to decimal?.
		/// Code that moves values between the two has to convert explicitly, and a short fits
		/// losslessly into the decimal, but not the other way round.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计分包抵扣张数", DbType="Money")]
		public System.Nullable<decimal> 累计分包抵扣张数
		{
			get
			{
				return this._累计分包抵扣张数;
			}
			set
			{
				if ((this._累计分包抵扣张数 != value))
				{
					this.SendPropertyChanging();
					this._累计分包抵扣张数 = value;
					this.SendPropertyChanged("累计分包抵扣张数");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计分包抵扣金额", DbType="Money")]
		public System.Nullable<decimal> 累计分包抵扣金额
		{
			get
			{
				return this._累计分包抵扣金额;
			}
			set
			{
				if ((this._累计分包抵扣金额 != value))
				{
					this.SendPropertyChanging();
					this._累计分包抵扣金额 = value;
					this.SendPropertyChanged("累计分包抵扣金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票号", DbType="VarChar(24)")]
		public string 发票号
		{
			get
			{
				return this._发票号;
			}
			set
			{
				if ((this._发票号 != value))
				{
					this.SendPropertyChanging();
					this._发票号 = value;
					this.SendPropertyChanged("发票号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_外管证号", DbType="VarChar(24)")]
		public string 外管证号
		{
			get
			{
				return this._外管证号;
			}
			set
			{
				if ((this._外管证号 != value))
				{
					this.SendPropertyChanging();
					this._外管证号 = value;
					this.SendPropertyChanged("外管证号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_城费方式", DbType="NVarChar(8)")]
		public string 城费方式
		{
			get
			{
				return this._城费方式;
			}
			set
			{
				if ((this._城费方式 != value))
				{
					this.SendPropertyChanging();
					this._城费方式 = value;
					this.SendPropertyChanged("城费方式");
				}
			}
		}
		
		/// <summary>
		/// The 跨区 trio here and the 跨省 trio below are independent Money columns. Nothing in this
		/// class computes one from another, so callers keep them consistent and each is saved
		/// exactly as assigned.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_跨区计税", DbType="Money")]
		public System.Nullable<decimal> 跨区计税
		{
			get
			{
				return this._跨区计税;
			}
			set
			{
				if ((this._跨区计税 != value))
				{
					this.SendPropertyChanging();
					this._跨区计税 = value;
					this.SendPropertyChanged("跨区计税");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_跨区税率", DbType="Money")]
		public System.Nullable<decimal> 跨区税率
		{
			get
			{
				return this._跨区税率;
			}
			set
			{
				if ((this._跨区税率 != value))
				{
					this.SendPropertyChanging();
					this._跨区税率 = value;
					this.SendPropertyChanged("跨区税率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_跨区税额", DbType="Money")]
		public System.Nullable<decimal> 跨区税额
		{
			get
			{
				return this._跨区税额;
			}
			set
			{
				if ((this._跨区税额 != value))
				{
					this.SendPropertyChanging();
					this._跨区税额 = value;
					this.SendPropertyChanged("跨区税额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_跨省计税", DbType="Money")]
		public System.Nullable<decimal> 跨省计税
		{
			get
			{
				return this._跨省计税;
			}
			set
			{
				if ((this._跨省计税 != value))
				{
					this.SendPropertyChanging();
					this._跨省计税 = value;
					this.SendPropertyChanged("跨省计税");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_跨省税率", DbType="Money")]
		public System.Nullable<decimal> 跨省税率
		{
			get
			{
				return this._跨省税率;
			}
			set
			{
				if ((this._跨省税率 != value))
				{
					this.SendPropertyChanging();
					this._跨省税率 = value;
					this.SendPropertyChanged("跨省税率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_跨省税额", DbType="Money")]
		public System.Nullable<decimal> 跨省税额
		{
			get
			{
				return this._跨省税额;
			}
			set
			{
				if ((this._跨省税额 != value))
				{
					this.SendPropertyChanging();
					this._跨省税额 = value;
					this.SendPropertyChanged("跨省税额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户名称", DbType="NVarChar(24)")]
		public string 客户名称
		{
			get
			{
				return this._客户名称;
			}
			set
			{
				if ((this._客户名称 != value))
				{
					this.SendPropertyChanging();
					this._客户名称 = value;
					this.SendPropertyChanged("客户名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户地址", DbType="NVarChar(50)")]
		public string 客户地址
		{
			get
			{
				return this._客户地址;
			}
			set
			{
				if ((this._客户地址 != value))
				{
					this.SendPropertyChanging();
					this._客户地址 = value;
					this.SendPropertyChanged("客户地址");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户电话", DbType="VarChar(16)")]
		public string 客户电话
		{
			get
			{
				return this._客户电话;
			}
			set
			{
				if ((this._客户电话 != value))
				{
					this.SendPropertyChanging();
					this._客户电话 = value;
					this.SendPropertyChanged("客户电话");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户税号", DbType="VarChar(24)")]
		public string 客户税号
		{
			get
			{
				return this._客户税号;
			}
			set
			{
				if ((this._客户税号 != value))
				{
					this.SendPropertyChanging();
					this._客户税号 = value;
					this.SendPropertyChanged("客户税号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户银行", DbType="NVarChar(24)")]
		public string 客户银行
		{
			get
			{
				return this._客户银行;
			}
			set
			{
				if ((this._客户银行 != value))
				{
					this.SendPropertyChanging();
					this._客户银行 = value;
					this.SendPropertyChanged("客户银行");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户账号", DbType="VarChar(30)")]
		public string 客户账号
		{
			get
			{
				return this._客户账号;
			}
			set
			{
				if ((this._客户账号 != value))
				{
					this.SendPropertyChanging();
					this._客户账号 = value;
					this.SendPropertyChanged("客户账号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开票内容", DbType="NVarChar(32)")]
		public string 开票内容
		{
			get
			{
				return this._开票内容;
			}
			set
			{
				if ((this._开票内容 != value))
				{
					this.SendPropertyChanging();
					this._开票内容 = value;
					this.SendPropertyChanged("开票内容");
				}
			}
		}
		
		/// <summary>
		/// 管率1 and 管费1 are separate stored Money values. The entity performs no calculation between
		/// them or between any other pair of columns.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_管率1", DbType="Money")]
		public System.Nullable<decimal> 管率1
		{
			get
			{
				return this._管率1;
			}
			set
			{
				if ((this._管率1 != value))
				{
					this.SendPropertyChanging();
					this._管率1 = value;
					this.SendPropertyChanged("管率1");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_管费1", DbType="Money")]
		public System.Nullable<decimal> 管费1
		{
			get
			{
				return this._管费1;
			}
			set
			{
				if ((this._管费1 != value))
				{
					this.SendPropertyChanging();
					this._管费1 = value;
					this.SendPropertyChanged("管费1");
				}
			}
		}
		
		/// <summary>
		/// TinyInt maps to byte?, whose range is 0 through 255. Assigning a larger int requires a
		/// cast, which the compiler forces the caller to write.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		/// <summary>
		/// Int maps to int?; null and 0 are distinct values here and in the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(128)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		/// <summary>
		/// NVarChar(4) holds at most four characters; the same limit applies to 领取人 and 接收人 below.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		/// <summary>
		/// Bit maps to bool?, so the column has three states: true, false and null. Tests such as
		/// 发出 == true treat null as not set, whereas GetValueOrDefault() treats it as false.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发出", DbType="Bit")]
		public System.Nullable<bool> 发出
		{
			get
			{
				return this._发出;
			}
			set
			{
				// Changing from null to false counts as a change here, even though both may read
				// as not set elsewhere.
				if ((this._发出 != value))
				{
					this.SendPropertyChanging();
					this._发出 = value;
					this.SendPropertyChanged("发出");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		/// <summary>
		/// 待签岗位 is a nullable NVarChar(128) holding up to 128 characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_显示", DbType="Bit")]
		public System.Nullable<bool> 显示
		{
			get
			{
				return this._显示;
			}
			set
			{
				if ((this._显示 != value))
				{
					this.SendPropertyChanging();
					this._显示 = value;
					this.SendPropertyChanged("显示");
				}
			}
		}
		
		/// <summary>
		/// zi is NOT NULL but not part of the key. A new instance inserts 0 unless zi was assigned
		/// first.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt NOT NULL")]
		public short zi
		{
			get
			{
				return this._zi;
			}
			set
			{
				if ((this._zi != value))
				{
					this.SendPropertyChanging();
					this._zi = value;
					this.SendPropertyChanged("zi");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		/// <summary>
		/// 工程ID, 税费ID and 收款ID are plain nullable int columns with no AssociationAttribute in this
		/// class. LINQ to SQL therefore never loads related rows through them, and any lookup must
		/// be an explicit query or join on the id value.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税费单号", DbType="VarChar(10)")]
		public string 税费单号
		{
			get
			{
				return this._税费单号;
			}
			set
			{
				if ((this._税费单号 != value))
				{
					this.SendPropertyChanging();
					this._税费单号 = value;
					this.SendPropertyChanged("税费单号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税费ID", DbType="Int")]
		public System.Nullable<int> 税费ID
		{
			get
			{
				return this._税费ID;
			}
			set
			{
				if ((this._税费ID != value))
				{
					this.SendPropertyChanging();
					this._税费ID = value;
					this.SendPropertyChanged("税费ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_内容类别", DbType="NVarChar(10)")]
		public string 内容类别
		{
			get
			{
				return this._内容类别;
			}
			set
			{
				if ((this._内容类别 != value))
				{
					this.SendPropertyChanging();
					this._内容类别 = value;
					this.SendPropertyChanged("内容类别");
				}
			}
		}
		
		/// <summary>
		/// 收款单号 and 税费单号 are VarChar(10) like 编号, so they share its ten-character, non-Unicode
		/// limit.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收款单号", DbType="VarChar(10)")]
		public string 收款单号
		{
			get
			{
				return this._收款单号;
			}
			set
			{
				if ((this._收款单号 != value))
				{
					this.SendPropertyChanging();
					this._收款单号 = value;
					this.SendPropertyChanged("收款单号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收款ID", DbType="Int")]
		public System.Nullable<int> 收款ID
		{
			get
			{
				return this._收款ID;
			}
			set
			{
				if ((this._收款ID != value))
				{
					this.SendPropertyChanging();
					this._收款ID = value;
					this.SendPropertyChanged("收款ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_生效", DbType="Bit")]
		public System.Nullable<bool> 生效
		{
			get
			{
				return this._生效;
			}
			set
			{
				if ((this._生效 != value))
				{
					this.SendPropertyChanging();
					this._生效 = value;
					this.SendPropertyChanged("生效");
				}
			}
		}
		
		/// <summary>
		/// ZDJB is a nullable TinyInt, so its value is 0 through 255 or null.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ZDJB", DbType="TinyInt")]
		public System.Nullable<byte> ZDJB
		{
			get
			{
				return this._ZDJB;
			}
			set
			{
				if ((this._ZDJB != value))
				{
					this.SendPropertyChanging();
					this._ZDJB = value;
					this.SendPropertyChanged("ZDJB");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_领取人", DbType="NVarChar(4)")]
		public string 领取人
		{
			get
			{
				return this._领取人;
			}
			set
			{
				if ((this._领取人 != value))
				{
					this.SendPropertyChanging();
					this._领取人 = value;
					this.SendPropertyChanged("领取人");
				}
			}
		}
		
		/// <summary>
		/// 领取日期 is a nullable SmallDateTime, with the same range and minute rounding as 日期 whenever
		/// it is not null.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_领取日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 领取日期
		{
			get
			{
				return this._领取日期;
			}
			set
			{
				if ((this._领取日期 != value))
				{
					this.SendPropertyChanging();
					this._领取日期 = value;
					this.SendPropertyChanged("领取日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_快递地址", DbType="NVarChar(50)")]
		public string 快递地址
		{
			get
			{
				return this._快递地址;
			}
			set
			{
				if ((this._快递地址 != value))
				{
					this.SendPropertyChanging();
					this._快递地址 = value;
					this.SendPropertyChanged("快递地址");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_接收人", DbType="NVarChar(4)")]
		public string 接收人
		{
			get
			{
				return this._接收人;
			}
			set
			{
				if ((this._接收人 != value))
				{
					this.SendPropertyChanging();
					this._接收人 = value;
					this.SendPropertyChanged("接收人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_接收人手机", DbType="VarChar(16)")]
		public string 接收人手机
		{
			get
			{
				return this._接收人手机;
			}
			set
			{
				if ((this._接收人手机 != value))
				{
					this.SendPropertyChanging();
					this._接收人手机 = value;
					this.SendPropertyChanged("接收人手机");
				}
			}
		}
		
		/// <summary>
		/// 数量 and 单价 are also Money columns, so a quantity keeps at most four decimal places.
		/// Nothing in this entity multiplies them into 金额; that value is stored only as assigned.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_金额", DbType="Money")]
		public System.Nullable<decimal> 金额
		{
			get
			{
				return this._金额;
			}
			set
			{
				if ((this._金额 != value))
				{
					this.SendPropertyChanging();
					this._金额 = value;
					this.SendPropertyChanged("金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税额", DbType="Money")]
		public System.Nullable<decimal> 税额
		{
			get
			{
				return this._税额;
			}
			set
			{
				if ((this._税额 != value))
				{
					this.SendPropertyChanging();
					this._税额 = value;
					this.SendPropertyChanged("税额");
				}
			}
		}
		
		/// <summary>
		/// zzs is a nullable Bit column mapped to bool?, with the same three-state handling as the
		/// other Bit columns.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zzs", DbType="Bit")]
		public System.Nullable<bool> zzs
		{
			get
			{
				return this._zzs;
			}
			set
			{
				if ((this._zzs != value))
				{
					this.SendPropertyChanging();
					this._zzs = value;
					this.SendPropertyChanged("zzs");
				}
			}
		}
		
		/// <summary>
		/// The DataContext subscribes here when it tracks the entity. An instance created with new
		/// and not yet attached usually has no handlers.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// PropertyChanged is not needed by LINQ to SQL change tracking. It exists so that bindings
		/// and other observers can refresh after a value is written.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Every setter calls this method just before overwriting its field. It is virtual so a
		/// subclass can add behavior, but an override that omits the base call cuts the change
		/// tracker off from updates.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			// With no subscribers the event field is null, so this check prevents a
			// NullReferenceException when setting properties on an untracked instance.
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Unlike the changing notification, this method allocates new event arguments carrying the
		/// property name each time, so observers can tell which property was written.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				// The event is raised only after the field holds the new value, so a handler that
				// reads the property back sees the updated value.
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
