/*
 * Maps each row of the dbo.结审单 table to one object through System.Data.Linq attributes, each
 * column naming a private field as its Storage so the data context reads and writes that field
 * directly when loading or saving. Assignments made through the public properties instead pass a
 * setter that compares old and new values and, only when they differ, raises PropertyChanging,
 * stores the value and raises PropertyChanged with the property's name, through the two protected
 * helpers at the end. Apart from the identity key, nothing is computed or checked here; column
 * lengths and NOT NULL rules are enforced only when changes reach the database.
 */
namespace Emp.Models
{
	using System;
	using System.ComponentModel;
	using System.Data.Linq;
	using global::System.Data.Linq.Mapping;
	using global::System.Diagnostics;

	/// <summary>
	/// The class carries only column mappings and no association attributes, so columns such as
	/// 发票ID, 供方ID, 工程ID, 合同ID and 凭证ID are plain nullable ints; nothing here loads the rows they
	/// point to, and the stored text columns beside them, such as 合同编号 or 凭证编号, are not kept in
	/// step with those IDs by this class.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.结审单")]
	public class 结审单 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared instance with an empty property name is passed on every PropertyChanging
		/// raise, so a listener learns which object is about to change but never which property;
		/// reusing it means a setter allocates nothing for this event.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Each field's type mirrors its column: Money becomes decimal?, Bit becomes bool?, TinyInt
		/// becomes byte?, and the value-type columns declared NOT NULL (_ID, _日期, _zi, _gz) use
		/// non-nullable types, while string fields can hold null whatever their column says.
		/// </summary>
		private int _ID;
		
		private string _编号;
		
		/// <summary>
		/// A non-nullable DateTime starts at DateTime.MinValue, year 1, which lies outside the
		/// SmallDateTime range of its column, so 日期 must be assigned before a new instance is
		/// inserted.
		/// </summary>
		private System.DateTime _日期;
		
		private System.Nullable<decimal> _本次结算;
		
		private string _用途;
		
		private System.Nullable<bool> _现金;
		
		private string _备注;
		
		private System.Nullable<bool> _选中;
		
		private string _付款方式;
		
		private System.Nullable<int> _发票ID;
		
		private System.Nullable<int> _供方ID;
		
		/// <summary>
		/// A plain short that starts at 0 and can never be null, matching its SmallInt NOT NULL
		/// column; a new row is saved with 0 unless it is set.
		/// </summary>
		private short _zi;
		
		private System.Nullable<int> _工程ID;
		
		private string _收款单位;
		
		private string _类别;
		
		private string _主题;
		
		private System.Nullable<decimal> _合同额;
		
		private System.Nullable<decimal> _本次完成额;
		
		private System.Nullable<decimal> _供方结算;
		
		private System.Nullable<decimal> _本次付款;
		
		private System.Nullable<decimal> _供方付款;
		
		private System.Nullable<decimal> _累计发票额;
		
		private System.Nullable<decimal> _供方欠款;
		
		private System.Nullable<decimal> _供方付率;
		
		private System.Nullable<decimal> _本月计划额;
		
		private System.Nullable<decimal> _本月付款;
		
		private string _单位简称;
		
		private string _工程编号;
		
		private System.Nullable<int> _合同ID;
		
		private string _合同编号;
		
		private string _合同主题;
		
		private string _发票编号;
		
		private System.Nullable<decimal> _合同付款率;
		
		private System.Nullable<System.DateTime> _合同结束日期;
		
		private string _计划编号;
		
		private System.Nullable<bool> _内部;
		
		private System.Nullable<int> _zi付方;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private string _分子ID;
		
		private System.Nullable<decimal> _合同结算;
		
		private System.Nullable<decimal> _合同付款;
		
		private System.Nullable<decimal> _合同付率;
		
		private System.Nullable<decimal> _合同欠款;
		
		private string _期名;
		
		private System.Nullable<System.DateTime> _开始日期;
		
		private System.Nullable<System.DateTime> _结束日期;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<byte> _hg;
		
		private string _供方名称;
		
		private string _经办人;
		
		private string _部门;
		
		private short _gz;
		
		private System.Nullable<int> _bi;
		
		private string _部位ID;
		
		private string _部位名称;
		
		private string _桩号;
		
		private string _结算类型;
		
		private System.Nullable<int> _凭证ID;
		
		private string _凭证编号;
		
		private System.Nullable<decimal> _发票金额;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _税率;
		
		private System.Nullable<decimal> _税额;
		
		private System.Nullable<decimal> _合价;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		private string _使用单位;
		
		private System.Nullable<decimal> _结算率;
		
		private string _供方经办人;
		
		private System.Nullable<short> _ci;
		
		private System.Nullable<bool> _显示;
		
		private System.Nullable<bool> _发出;
		
		private System.Nullable<bool> _生效;
		
		private System.Nullable<bool> _zzs;
		
		private string _工程名称;
		
		private string _部项全称;
		
		/// <summary>
		/// Sets nothing: every string and nullable field starts as null, _zi and _gz as 0, _日期 as
		/// DateTime.MinValue and _ID as 0 until the database assigns the identity.
		/// </summary>
		public 结审单()
		{
		}
		
		/// <summary>
		/// The primary key is an identity column: the database generates it on insert and
		/// AutoSync.OnInsert copies the generated number back into _ID once the insert has been
		/// submitted. Until then a new instance reports 0, so 0 cannot tell two unsaved objects
		/// apart.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.OnInsert, DbType="Int NOT NULL IDENTITY", IsPrimaryKey=true, IsDbGenerated=true)]
		public int ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				// The != test keeps assignments of an unchanged value silent: setting ID to the
				// number it already holds raises neither event and leaves the data context with
				// nothing to track.
				if ((this._ID != value))
				{
					// PropertyChanging must fire while the field still holds the old value,
					// because a LINQ to SQL data context tracking this object uses that moment to
					// keep the original state it later compares against; raising it after the
					// assignment would let the old value be lost.
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		/// <summary>
		/// The column is NOT NULL, at most 10 VarChar characters, with CanBeNull=false; the setter
		/// accepts null or a longer string without complaint, so such a value is rejected only when
		/// changes are submitted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				// String != compares content, not references: assigning a different string
				// instance with the same characters raises nothing, while a value that differs
				// only in letter case, such as "a1" after "A1", counts as a change.
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime holds dates from 1900-01-01 to 2079-06-06 in whole minutes, so a value
		/// read back after saving can differ from the one set here by its seconds, and this setter
		/// then treats the two as different.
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
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// Money keeps four decimal places, so a value such as 12.34567 set here comes back from
		/// the database with only four; the nullable decimal also lets the column stay empty, which
		/// is not the same as 0.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本次结算", DbType="Money")]
		public System.Nullable<decimal> 本次结算
		{
			get
			{
				return this._本次结算;
			}
			set
			{
				// Nullable != is lifted: null compared with null is equal and raises nothing, but
				// null against 0 is unequal, so clearing an amount of 0 to null, or setting 0
				// where null was, raises both events.
				if ((this._本次结算 != value))
				{
					this.SendPropertyChanging();
					this._本次结算 = value;
					this.SendPropertyChanged("本次结算");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_用途", DbType="NVarChar(20)")]
		public string 用途
		{
			get
			{
				return this._用途;
			}
			set
			{
				if ((this._用途 != value))
				{
					this.SendPropertyChanging();
					this._用途 = value;
					this.SendPropertyChanged("用途");
				}
			}
		}
		
		/// <summary>
		/// The Bit column maps to a nullable bool, so this flag has three states; code that reads
		/// it as true or false must decide how to treat null, which every new instance holds.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_现金", DbType="Bit")]
		public System.Nullable<bool> 现金
		{
			get
			{
				return this._现金;
			}
			set
			{
				if ((this._现金 != value))
				{
					this.SendPropertyChanging();
					this._现金 = value;
					this.SendPropertyChanged("现金");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(160)")]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_选中", DbType="Bit")]
		public System.Nullable<bool> 选中
		{
			get
			{
				return this._选中;
			}
			set
			{
				if ((this._选中 != value))
				{
					this.SendPropertyChanging();
					this._选中 = value;
					this.SendPropertyChanged("选中");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付款方式", DbType="NVarChar(10)")]
		public string 付款方式
		{
			get
			{
				return this._付款方式;
			}
			set
			{
				if ((this._付款方式 != value))
				{
					this.SendPropertyChanging();
					this._付款方式 = value;
					this.SendPropertyChanged("付款方式");
				}
			}
		}
		
		/// <summary>
		/// 发票ID and 发票编号 are separate columns; assigning one leaves the other as it was.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票ID", DbType="Int")]
		public System.Nullable<int> 发票ID
		{
			get
			{
				return this._发票ID;
			}
			set
			{
				if ((this._发票ID != value))
				{
					this.SendPropertyChanging();
					this._发票ID = value;
					this.SendPropertyChanged("发票ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方ID", DbType="Int")]
		public System.Nullable<int> 供方ID
		{
			get
			{
				return this._供方ID;
			}
			set
			{
				if ((this._供方ID != value))
				{
					this.SendPropertyChanging();
					this._供方ID = value;
					this.SendPropertyChanged("供方ID");
				}
			}
		}
		
		/// <summary>
		/// zi is stored as a short, so an int expression assigned to it needs an explicit cast, and
		/// in an unchecked context a value above 32767 wraps around, for example 32768 becomes
		/// -32768.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收款单位", DbType="NVarChar(30)")]
		public string 收款单位
		{
			get
			{
				return this._收款单位;
			}
			set
			{
				if ((this._收款单位 != value))
				{
					this.SendPropertyChanging();
					this._收款单位 = value;
					this.SendPropertyChanged("收款单位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_主题", DbType="NVarChar(50)")]
		public string 主题
		{
			get
			{
				return this._主题;
			}
			set
			{
				if ((this._主题 != value))
				{
					this.SendPropertyChanging();
					this._主题 = value;
					this.SendPropertyChanged("主题");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同额", DbType="Money")]
		public System.Nullable<decimal> 合同额
		{
			get
			{
				return this._合同额;
			}
			set
			{
				if ((this._合同额 != value))
				{
					this.SendPropertyChanging();
					this._合同额 = value;
					this.SendPropertyChanged("合同额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本次完成额", DbType="Money")]
		public System.Nullable<decimal> 本次完成额
		{
			get
			{
				return this._本次完成额;
			}
			set
			{
				if ((this._本次完成额 != value))
				{
					this.SendPropertyChanging();
					this._本次完成额 = value;
					this.SendPropertyChanged("本次完成额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方结算", DbType="Money")]
		public System.Nullable<decimal> 供方结算
		{
			get
			{
				return this._供方结算;
			}
			set
			{
				if ((this._供方结算 != value))
				{
					this.SendPropertyChanging();
					this._供方结算 = value;
					this.SendPropertyChanged("供方结算");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本次付款", DbType="Money")]
		public System.Nullable<decimal> 本次付款
		{
			get
			{
				return this._本次付款;
			}
			set
			{
				if ((this._本次付款 != value))
				{
					this.SendPropertyChanging();
					this._本次付款 = value;
					this.SendPropertyChanged("本次付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方付款", DbType="Money")]
		public System.Nullable<decimal> 供方付款
		{
			get
			{
				return this._供方付款;
			}
			set
			{
				if ((this._供方付款 != value))
				{
					this.SendPropertyChanging();
					this._供方付款 = value;
					this.SendPropertyChanged("供方付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计发票额", DbType="Money")]
		public System.Nullable<decimal> 累计发票额
		{
			get
			{
				return this._累计发票额;
			}
			set
			{
				if ((this._累计发票额 != value))
				{
					this.SendPropertyChanging();
					this._累计发票额 = value;
					this.SendPropertyChanged("累计发票额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方欠款", DbType="Money")]
		public System.Nullable<decimal> 供方欠款
		{
			get
			{
				return this._供方欠款;
			}
			set
			{
				if ((this._供方欠款 != value))
				{
					this.SendPropertyChanging();
					this._供方欠款 = value;
					this.SendPropertyChanged("供方欠款");
				}
			}
		}
		
		/// <summary>
		/// Although this column holds a rate, its type is Money, so it keeps four decimal places: a
		/// fraction such as 1/3 is stored as 0.3333. Nothing in this class derives it from any
		/// other amount.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方付率", DbType="Money")]
		public System.Nullable<decimal> 供方付率
		{
			get
			{
				return this._供方付率;
			}
			set
			{
				if ((this._供方付率 != value))
				{
					this.SendPropertyChanging();
					this._供方付率 = value;
					this.SendPropertyChanged("供方付率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本月计划额", DbType="Money")]
		public System.Nullable<decimal> 本月计划额
		{
			get
			{
				return this._本月计划额;
			}
			set
			{
				if ((this._本月计划额 != value))
				{
					this.SendPropertyChanging();
					this._本月计划额 = value;
					this.SendPropertyChanged("本月计划额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本月付款", DbType="Money")]
		public System.Nullable<decimal> 本月付款
		{
			get
			{
				return this._本月付款;
			}
			set
			{
				if ((this._本月付款 != value))
				{
					this.SendPropertyChanging();
					this._本月付款 = value;
					this.SendPropertyChanged("本月付款");
				}
			}
		}
		
		/// <summary>
		/// One of three string columns, with 编号 and 分子ID, that is NOT NULL with CanBeNull=false;
		/// since the constructor leaves it null, it must be filled before a new row is submitted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位简称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 单位简称
		{
			get
			{
				return this._单位简称;
			}
			set
			{
				if ((this._单位简称 != value))
				{
					this.SendPropertyChanging();
					this._单位简称 = value;
					this.SendPropertyChanged("单位简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程编号", DbType="VarChar(10)")]
		public string 工程编号
		{
			get
			{
				return this._工程编号;
			}
			set
			{
				if ((this._工程编号 != value))
				{
					this.SendPropertyChanging();
					this._工程编号 = value;
					this.SendPropertyChanged("工程编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同ID", DbType="Int")]
		public System.Nullable<int> 合同ID
		{
			get
			{
				return this._合同ID;
			}
			set
			{
				if ((this._合同ID != value))
				{
					this.SendPropertyChanging();
					this._合同ID = value;
					this.SendPropertyChanged("合同ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同编号", DbType="VarChar(20)")]
		public string 合同编号
		{
			get
			{
				return this._合同编号;
			}
			set
			{
				if ((this._合同编号 != value))
				{
					this.SendPropertyChanging();
					this._合同编号 = value;
					this.SendPropertyChanged("合同编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同主题", DbType="NVarChar(50)")]
		public string 合同主题
		{
			get
			{
				return this._合同主题;
			}
			set
			{
				if ((this._合同主题 != value))
				{
					this.SendPropertyChanging();
					this._合同主题 = value;
					this.SendPropertyChanged("合同主题");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票编号", DbType="VarChar(10)")]
		public string 发票编号
		{
			get
			{
				return this._发票编号;
			}
			set
			{
				if ((this._发票编号 != value))
				{
					this.SendPropertyChanging();
					this._发票编号 = value;
					this.SendPropertyChanged("发票编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同付款率", DbType="Money")]
		public System.Nullable<decimal> 合同付款率
		{
			get
			{
				return this._合同付款率;
			}
			set
			{
				if ((this._合同付款率 != value))
				{
					this.SendPropertyChanging();
					this._合同付款率 = value;
					this.SendPropertyChanged("合同付款率");
				}
			}
		}
		
		/// <summary>
		/// Unlike every other date column here this one is DateTime rather than SmallDateTime, so
		/// it keeps seconds and fractions, rounded to steps of about 3.33 ms, and accepts dates
		/// from 1753-01-01.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同结束日期", DbType="DateTime")]
		public System.Nullable<System.DateTime> 合同结束日期
		{
			get
			{
				return this._合同结束日期;
			}
			set
			{
				if ((this._合同结束日期 != value))
				{
					this.SendPropertyChanging();
					this._合同结束日期 = value;
					this.SendPropertyChanged("合同结束日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划编号", DbType="VarChar(10)")]
		public string 计划编号
		{
			get
			{
				return this._计划编号;
			}
			set
			{
				if ((this._计划编号 != value))
				{
					this.SendPropertyChanging();
					this._计划编号 = value;
					this.SendPropertyChanged("计划编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_内部", DbType="Bit")]
		public System.Nullable<bool> 内部
		{
			get
			{
				return this._内部;
			}
			set
			{
				if ((this._内部 != value))
				{
					this.SendPropertyChanging();
					this._内部 = value;
					this.SendPropertyChanged("内部");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi付方", DbType="Int")]
		public System.Nullable<int> zi付方
		{
			get
			{
				return this._zi付方;
			}
			set
			{
				if ((this._zi付方 != value))
				{
					this.SendPropertyChanging();
					this._zi付方 = value;
					this.SendPropertyChanged("zi付方");
				}
			}
		}
		
		/// <summary>
		/// Nullable, unlike 日期: null means no date is stored, and a set date is kept in whole
		/// minutes by the SmallDateTime column.
		/// </summary>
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
		
		/// <summary>
		/// NOT NULL VarChar(20): up to 20 characters in a single-byte code page rather than
		/// Unicode, so a value must fit both that length and that code page; the constructor leaves
		/// it null.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20) NOT NULL", CanBeNull=false)]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同结算", DbType="Money")]
		public System.Nullable<decimal> 合同结算
		{
			get
			{
				return this._合同结算;
			}
			set
			{
				if ((this._合同结算 != value))
				{
					this.SendPropertyChanging();
					this._合同结算 = value;
					this.SendPropertyChanged("合同结算");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同付款", DbType="Money")]
		public System.Nullable<decimal> 合同付款
		{
			get
			{
				return this._合同付款;
			}
			set
			{
				if ((this._合同付款 != value))
				{
					this.SendPropertyChanging();
					this._合同付款 = value;
					this.SendPropertyChanged("合同付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同付率", DbType="Money")]
		public System.Nullable<decimal> 合同付率
		{
			get
			{
				return this._合同付率;
			}
			set
			{
				if ((this._合同付率 != value))
				{
					this.SendPropertyChanging();
					this._合同付率 = value;
					this.SendPropertyChanged("合同付率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同欠款", DbType="Money")]
		public System.Nullable<decimal> 合同欠款
		{
			get
			{
				return this._合同欠款;
			}
			set
			{
				if ((this._合同欠款 != value))
				{
					this.SendPropertyChanging();
					this._合同欠款 = value;
					this.SendPropertyChanged("合同欠款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期名", DbType="NVarChar(8)")]
		public string 期名
		{
			get
			{
				return this._期名;
			}
			set
			{
				if ((this._期名 != value))
				{
					this.SendPropertyChanging();
					this._期名 = value;
					this.SendPropertyChanged("期名");
				}
			}
		}
		
		/// <summary>
		/// 开始日期 and 结束日期 are independent: nothing in this class requires the start to come before
		/// the end, or either to be set when the other is.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开始日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 开始日期
		{
			get
			{
				return this._开始日期;
			}
			set
			{
				if ((this._开始日期 != value))
				{
					this.SendPropertyChanging();
					this._开始日期 = value;
					this.SendPropertyChanged("开始日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结束日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 结束日期
		{
			get
			{
				return this._结束日期;
			}
			set
			{
				if ((this._结束日期 != value))
				{
					this.SendPropertyChanging();
					this._结束日期 = value;
					this.SendPropertyChanged("结束日期");
				}
			}
		}
		
		/// <summary>
		/// Stored as Money like the amounts, so a quantity also keeps four decimal places.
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
		
		/// <summary>
		/// The TinyInt column maps to a nullable byte, so values run from 0 to 255; an int assigned
		/// here needs a cast, and an unchecked cast of 256 becomes 0.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_hg", DbType="TinyInt")]
		public System.Nullable<byte> hg
		{
			get
			{
				return this._hg;
			}
			set
			{
				if ((this._hg != value))
				{
					this.SendPropertyChanging();
					this._hg = value;
					this.SendPropertyChanged("hg");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
		public string 供方名称
		{
			get
			{
				return this._供方名称;
			}
			set
			{
				if ((this._供方名称 != value))
				{
					this.SendPropertyChanging();
					this._供方名称 = value;
					this.SendPropertyChanged("供方名称");
				}
			}
		}
		
		/// <summary>
		/// 经办人 and 供方经办人 each allow at most 4 characters; the setter does not shorten longer text.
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
		/// gz is NOT NULL like zi, so new rows store 0 unless it is set; unlike the nullable short
		/// ci further down, it cannot hold "no value".
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_bi", DbType="Int")]
		public System.Nullable<int> bi
		{
			get
			{
				return this._bi;
			}
			set
			{
				if ((this._bi != value))
				{
					this.SendPropertyChanging();
					this._bi = value;
					this.SendPropertyChanged("bi");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位ID", DbType="VarChar(20)")]
		public string 部位ID
		{
			get
			{
				return this._部位ID;
			}
			set
			{
				if ((this._部位ID != value))
				{
					this.SendPropertyChanging();
					this._部位ID = value;
					this.SendPropertyChanged("部位ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位名称", DbType="NVarChar(20)")]
		public string 部位名称
		{
			get
			{
				return this._部位名称;
			}
			set
			{
				if ((this._部位名称 != value))
				{
					this.SendPropertyChanging();
					this._部位名称 = value;
					this.SendPropertyChanged("部位名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_桩号", DbType="VarChar(24)")]
		public string 桩号
		{
			get
			{
				return this._桩号;
			}
			set
			{
				if ((this._桩号 != value))
				{
					this.SendPropertyChanging();
					this._桩号 = value;
					this.SendPropertyChanged("桩号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结算类型", DbType="NVarChar(4)")]
		public string 结算类型
		{
			get
			{
				return this._结算类型;
			}
			set
			{
				if ((this._结算类型 != value))
				{
					this.SendPropertyChanging();
					this._结算类型 = value;
					this.SendPropertyChanged("结算类型");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证ID", DbType="Int")]
		public System.Nullable<int> 凭证ID
		{
			get
			{
				return this._凭证ID;
			}
			set
			{
				if ((this._凭证ID != value))
				{
					this.SendPropertyChanging();
					this._凭证ID = value;
					this.SendPropertyChanged("凭证ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证编号", DbType="VarChar(10)")]
		public string 凭证编号
		{
			get
			{
				return this._凭证编号;
			}
			set
			{
				if ((this._凭证编号 != value))
				{
					this.SendPropertyChanging();
					this._凭证编号 = value;
					this.SendPropertyChanged("凭证编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票金额", DbType="Money")]
		public System.Nullable<decimal> 发票金额
		{
			get
			{
				return this._发票金额;
			}
			set
			{
				if ((this._发票金额 != value))
				{
					this.SendPropertyChanging();
					this._发票金额 = value;
					this.SendPropertyChanged("发票金额");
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
		/// 单价, 金额, 税率, 税额 and 合价 are independent Money values; setting one never updates another,
		/// so any relation between them holds only if the caller assigns consistent values.
		/// </summary>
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
		
		/// <summary>
		/// A nullable byte like hg, limited to 0 to 255 by its TinyInt column, while 大小 beside it
		/// is a nullable int.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_使用单位", DbType="NVarChar(10)")]
		public string 使用单位
		{
			get
			{
				return this._使用单位;
			}
			set
			{
				if ((this._使用单位 != value))
				{
					this.SendPropertyChanging();
					this._使用单位 = value;
					this.SendPropertyChanged("使用单位");
				}
			}
		}
		
		/// <summary>
		/// Another rate kept in a Money column, with four decimal places and no link to any other
		/// property here.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结算率", DbType="Money")]
		public System.Nullable<decimal> 结算率
		{
			get
			{
				return this._结算率;
			}
			set
			{
				if ((this._结算率 != value))
				{
					this.SendPropertyChanging();
					this._结算率 = value;
					this.SendPropertyChanged("结算率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方经办人", DbType="NVarChar(4)")]
		public string 供方经办人
		{
			get
			{
				return this._供方经办人;
			}
			set
			{
				if ((this._供方经办人 != value))
				{
					this.SendPropertyChanging();
					this._供方经办人 = value;
					this.SendPropertyChanged("供方经办人");
				}
			}
		}
		
		/// <summary>
		/// The only nullable short in the class: a new instance holds null, not 0, so a test such
		/// as ci == 0 is false until it is set.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ci", DbType="SmallInt")]
		public System.Nullable<short> ci
		{
			get
			{
				return this._ci;
			}
			set
			{
				if ((this._ci != value))
				{
					this.SendPropertyChanging();
					this._ci = value;
					this.SendPropertyChanged("ci");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发出", DbType="Bit")]
		public System.Nullable<bool> 发出
		{
			get
			{
				return this._发出;
			}
			set
			{
				if ((this._发出 != value))
				{
					this.SendPropertyChanging();
					this._发出 = value;
					this.SendPropertyChanged("发出");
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
		/// Another three-state Bit flag; a new instance holds null, which is neither true nor
		/// false.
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
		
		/// <summary>
		/// The widest text column in the class at 200 characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部项全称", DbType="NVarChar(200)")]
		public string 部项全称
		{
			get
			{
				return this._部项全称;
			}
			set
			{
				if ((this._部项全称 != value))
				{
					this.SendPropertyChanging();
					this._部项全称 = value;
					this.SendPropertyChanged("部项全称");
				}
			}
		}
		
		/// <summary>
		/// Raised before a property's field is overwritten, always with the shared empty-name
		/// arguments, so handlers cannot use PropertyName to tell which column is changing.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after the field holds the new value, carrying the property's own name, which lets
		/// bound views refresh just that one field.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual, so a derived class can extend or replace the notification; every setter calls
		/// it only after finding the value changed, so it never fires for an assignment of the same
		/// value.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			// With no subscribers the event is null and the call is skipped, so an instance
			// outside any data context or binding changes silently.
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Each setter passes its name as a string literal, so renaming a property without changing
		/// that literal would make listeners refresh a name that no longer exists.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				// A new PropertyChangedEventArgs is made per raise because, unlike the changing
				// case, it carries the specific name handed in by the setter, such as "本次付款".
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
#pragma warning restore 1591
