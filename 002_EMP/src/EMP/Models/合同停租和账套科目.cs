/*
 * Defines two entity classes that LINQ to SQL maps to the tables dbo.合同停租 and dbo.账套科目. Each
 * public property maps one column, and its ColumnAttribute names a private backing field as
 * Storage. LINQ to SQL therefore fills the fields directly when it loads rows, and those loads
 * raise no events. A setter runs only when application code assigns a different value. It raises
 * PropertyChanging before it writes the field and PropertyChanged after it, which lets a
 * DataContext record original values before an update. Neither class declares associations, so
 * rows are related only by the key values the caller sets.
 */
namespace Emp.Models
{
    using System;
    using System.Data;
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using System.Linq.Expressions;
    using System.ComponentModel;
    using System.Xml.Serialization;

    /// <summary>
    /// Row type for dbo.合同停租, keyed by the pair 合同ID and 序号; LINQ to SQL identifies each tracked
    /// instance by both values together.
    /// </summary>
    [global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.合同停租")]
    public class 合同停租 : INotifyPropertyChanging, INotifyPropertyChanged
    {
		
		/// <summary>
		/// This single shared args object carries no property name, so listeners learn only that
		/// some property is about to change; reusing it means SendPropertyChanging never allocates.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// First half of the composite key; the column is NOT NULL, so the field's default of 0 is
		/// what gets inserted if the caller never sets it.
		/// </summary>
		private int _合同ID;
		
		/// <summary>
		/// Second half of the composite key; short matches SmallInt, so the range is -32768 to
		/// 32767, and two rows with the same 合同ID must differ here.
		/// </summary>
		private short _序号;
		
		/// <summary>
		/// Nullable because the column allows NULL; a null here is written back as a database NULL
		/// rather than a default date.
		/// </summary>
		private System.Nullable<System.DateTime> _开始日期;
		
		/// <summary>
		/// Independent of 开始日期; nothing in this class compares the two dates or requires one to
		/// follow the other.
		/// </summary>
		private System.Nullable<System.DateTime> _结束日期;
		
		private bool _生效;
		
		private string _备注;
		
		public 合同停租()
		{
		}
		
		/// <summary>
		/// The setter only fires events when the value differs; LINQ to SQL rejects changes to a
		/// primary key member of a tracked entity at submit, so change keys only on new objects.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 合同ID
		{
			get
			{
				return this._合同ID;
			}
			set
			{
				// Skipping equal values keeps a redundant assignment from marking the entity as
				// modified or producing UPDATE traffic.
				if ((this._合同ID != value))
				{
					// Must run before the field is written, because a change tracker subscribed to
					// PropertyChanging needs to copy the old value first; swapping this with the
					// assignment would record the new value as the original.
					this.SendPropertyChanging();
					this._合同ID = value;
					// Raised only after the store, so PropertyChanged handlers that read the
					// property see the new value.
					this.SendPropertyChanged("合同ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开始日期", DbType="DateTime")]
		public System.Nullable<System.DateTime> 开始日期
		{
			get
			{
				return this._开始日期;
			}
			set
			{
				// The lifted != on Nullable treats null and a value as different and two nulls as
				// equal: null to null fires nothing, null to a date fires both events.
				if ((this._开始日期 != value))
				{
					this.SendPropertyChanging();
					this._开始日期 = value;
					this.SendPropertyChanged("开始日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结束日期", DbType="DateTime")]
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
		/// Non-nullable bool for a Bit NOT NULL column, so an unset instance inserts false.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_生效", DbType="Bit NOT NULL")]
		public bool 生效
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
		/// NVarChar(50) is not checked here; a longer string is accepted by the setter and only
		/// fails when the database receives it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(50)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				// String != compares contents, so assigning an equal string from another instance
				// fires nothing, while null and an empty string count as different values.
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}

		/// <summary>
		/// Raised with the shared empty-name args from each setter just before a field changes.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after a field changes, with that property's name.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual so a derived type can intercept notifications; the null check skips the call
		/// when nobody has subscribed.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((PropertyChanging != null))
			{
				PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Unlike the changing path, this allocates new args on each call so that each event
		/// carries the changed property's name.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((PropertyChanged != null))
			{
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}

    /// <summary>
    /// Row type for dbo.账套科目. The primary key is the pair 账套ID plus 编号, while ID is a separate
    /// identity column that is not part of the key.
    /// </summary>
    [global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.账套科目")]
    public class 账套科目 : INotifyPropertyChanging, INotifyPropertyChanged
    {
		
		/// <summary>
		/// Per-class copy of the shared empty-name args; it works as in 合同停租.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Holds the database-assigned identity after insert; it is 0 on a new, unsaved instance.
		/// </summary>
		private int _ID;
		
		private short _账套ID;
		
		private string _编号;
		
		private System.Nullable<short> _ki;
		
		private string _名称;
		
		private System.Nullable<decimal> _初始余额;
		
		private System.Nullable<decimal> _初始余借;
		
		private System.Nullable<decimal> _初始余贷;
		
		private System.Nullable<decimal> _期初余额;
		
		private System.Nullable<decimal> _期初借方;
		
		private System.Nullable<decimal> _期初贷方;
		
		private System.Nullable<decimal> _本期借方;
		
		private System.Nullable<decimal> _本期贷方;
		
		private System.Nullable<decimal> _期末借方;
		
		private System.Nullable<decimal> _期末贷方;
		
		private System.Nullable<decimal> _期末余额;
		
		private System.Nullable<char> _方向;
		
		private string _全称;
		
		private System.Nullable<byte> _类序;
		
		private string _类名;
		
		private System.Nullable<byte> _级;
		
		private string _父号;
		
		private string _格式名称;
		
		private System.Nullable<decimal> _期初余借;
		
		private System.Nullable<decimal> _期初余贷;
		
		private System.Nullable<decimal> _本期余额;
		
		private System.Nullable<decimal> _本期余借;
		
		private System.Nullable<decimal> _本期余贷;
		
		private System.Nullable<decimal> _期末余借;
		
		private System.Nullable<decimal> _期末余贷;
		
		private System.Nullable<bool> _准则;
		
		private string _标记;
		
		private System.Nullable<bool> _有效;
		
		private System.Nullable<int> _y1;
		
		private System.Nullable<int> _y2;
		
		private System.Nullable<bool> _末级;
		
		private string _BhUf;
		
		private System.Nullable<bool> _辅助;
		
		private System.Nullable<bool> _数量;
		
		private System.Nullable<bool> _客户;
		
		private System.Nullable<bool> _供方;
		
		private System.Nullable<bool> _职员;
		
		private System.Nullable<bool> _组织;
		
		private System.Nullable<bool> _工程;
		
		private System.Nullable<bool> _设备;
		
		private System.Nullable<byte> _序;
		
		public 账套科目()
		{
		}
		
		/// <summary>
		/// IsDbGenerated makes LINQ to SQL leave this column out of INSERT and read the generated
		/// value back. AutoSync.Always also refreshes it after updates, so any value the caller
		/// assigns before saving is overwritten.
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
				if ((this._ID != value))
				{
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}

		/// <summary>
		/// One half of the composite key. Every 编号 is unique only within a given 账套ID, so the same
		/// 编号 can appear under different 账套ID values.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_账套ID", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 账套ID
		{
			get
			{
				return this._账套ID;
			}
			set
			{
				if ((this._账套ID != value))
				{
					this.SendPropertyChanging();
					this._账套ID = value;
					this.SendPropertyChanged("账套ID");
				}
			}
		}
		
		/// <summary>
		/// CanBeNull=false plus NOT NULL makes this a required key part. VarChar is non-Unicode, so
		/// characters outside the database code page may not survive the round trip.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(16) NOT NULL", CanBeNull=false, IsPrimaryKey=true)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ki", DbType="SmallInt")]
		public System.Nullable<short> ki
		{
			get
			{
				return this._ki;
			}
			set
			{
				if ((this._ki != value))
				{
					this.SendPropertyChanging();
					this._ki = value;
					this.SendPropertyChanged("ki");
				}
			}
		}
		
		/// <summary>
		/// Required column (CanBeNull=false); the 24-character limit is enforced only by the
		/// database, not by this setter.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(24) NOT NULL", CanBeNull=false)]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}
		
		/// <summary>
		/// Money maps to decimal with four decimal places in SQL Server, so a value such as 1.23456
		/// set here is stored and reloaded as 1.2346.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_初始余额", DbType="Money")]
		public System.Nullable<decimal> 初始余额
		{
			get
			{
				return this._初始余额;
			}
			set
			{
				if ((this._初始余额 != value))
				{
					this.SendPropertyChanging();
					this._初始余额 = value;
					this.SendPropertyChanged("初始余额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_初始余借", DbType="Money")]
		public System.Nullable<decimal> 初始余借
		{
			get
			{
				return this._初始余借;
			}
			set
			{
				if ((this._初始余借 != value))
				{
					this.SendPropertyChanging();
					this._初始余借 = value;
					this.SendPropertyChanged("初始余借");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_初始余贷", DbType="Money")]
		public System.Nullable<decimal> 初始余贷
		{
			get
			{
				return this._初始余贷;
			}
			set
			{
				if ((this._初始余贷 != value))
				{
					this.SendPropertyChanging();
					this._初始余贷 = value;
					this.SendPropertyChanged("初始余贷");
				}
			}
		}
		
		/// <summary>
		/// Each balance column in this class is stored as an independent field; no property
		/// computes one balance from the others, so any required totals must be kept consistent by
		/// the code that writes them.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期初余额", DbType="Money")]
		public System.Nullable<decimal> 期初余额
		{
			get
			{
				return this._期初余额;
			}
			set
			{
				if ((this._期初余额 != value))
				{
					this.SendPropertyChanging();
					this._期初余额 = value;
					this.SendPropertyChanged("期初余额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期初借方", DbType="Money")]
		public System.Nullable<decimal> 期初借方
		{
			get
			{
				return this._期初借方;
			}
			set
			{
				if ((this._期初借方 != value))
				{
					this.SendPropertyChanging();
					this._期初借方 = value;
					this.SendPropertyChanged("期初借方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期初贷方", DbType="Money")]
		public System.Nullable<decimal> 期初贷方
		{
			get
			{
				return this._期初贷方;
			}
			set
			{
				if ((this._期初贷方 != value))
				{
					this.SendPropertyChanging();
					this._期初贷方 = value;
					this.SendPropertyChanged("期初贷方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期借方", DbType="Money")]
		public System.Nullable<decimal> 本期借方
		{
			get
			{
				return this._本期借方;
			}
			set
			{
				if ((this._本期借方 != value))
				{
					this.SendPropertyChanging();
					this._本期借方 = value;
					this.SendPropertyChanged("本期借方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期贷方", DbType="Money")]
		public System.Nullable<decimal> 本期贷方
		{
			get
			{
				return this._本期贷方;
			}
			set
			{
				if ((this._本期贷方 != value))
				{
					this.SendPropertyChanging();
					this._本期贷方 = value;
					this.SendPropertyChanged("本期贷方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期末借方", DbType="Money")]
		public System.Nullable<decimal> 期末借方
		{
			get
			{
				return this._期末借方;
			}
			set
			{
				if ((this._期末借方 != value))
				{
					this.SendPropertyChanging();
					this._期末借方 = value;
					this.SendPropertyChanged("期末借方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期末贷方", DbType="Money")]
		public System.Nullable<decimal> 期末贷方
		{
			get
			{
				return this._期末贷方;
			}
			set
			{
				if ((this._期末贷方 != value))
				{
					this.SendPropertyChanging();
					this._期末贷方 = value;
					this.SendPropertyChanged("期末贷方");
				}
			}
		}
		
		/// <summary>
		/// Like the other Money fields, null here means no stored value, which is distinct from 0:
		/// setting 0 over null fires change events and writes 0.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期末余额", DbType="Money")]
		public System.Nullable<decimal> 期末余额
		{
			get
			{
				return this._期末余额;
			}
			set
			{
				if ((this._期末余额 != value))
				{
					this.SendPropertyChanging();
					this._期末余额 = value;
					this.SendPropertyChanged("期末余额");
				}
			}
		}
		
		/// <summary>
		/// A single nullable char backs an NChar(1) column; null is written as a database NULL
		/// rather than as a blank character.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_方向", DbType="NChar(1)")]
		public System.Nullable<char> 方向
		{
			get
			{
				return this._方向;
			}
			set
			{
				if ((this._方向 != value))
				{
					this.SendPropertyChanging();
					this._方向 = value;
					this.SendPropertyChanged("方向");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_全称", DbType="NVarChar(64)")]
		public string 全称
		{
			get
			{
				return this._全称;
			}
			set
			{
				if ((this._全称 != value))
				{
					this.SendPropertyChanging();
					this._全称 = value;
					this.SendPropertyChanged("全称");
				}
			}
		}
		
		/// <summary>
		/// byte matches TinyInt, so only 0 to 255 fit; the type itself prevents out-of-range values
		/// before they reach the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类序", DbType="TinyInt")]
		public System.Nullable<byte> 类序
		{
			get
			{
				return this._类序;
			}
			set
			{
				if ((this._类序 != value))
				{
					this.SendPropertyChanging();
					this._类序 = value;
					this.SendPropertyChanged("类序");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类名", DbType="NVarChar(8)")]
		public string 类名
		{
			get
			{
				return this._类名;
			}
			set
			{
				if ((this._类名 != value))
				{
					this.SendPropertyChanging();
					this._类名 = value;
					this.SendPropertyChanged("类名");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_级", DbType="TinyInt")]
		public System.Nullable<byte> 级
		{
			get
			{
				return this._级;
			}
			set
			{
				if ((this._级 != value))
				{
					this.SendPropertyChanging();
					this._级 = value;
					this.SendPropertyChanged("级");
				}
			}
		}
		
		/// <summary>
		/// Uses the same VarChar(16) type as 编号, but no AssociationAttribute connects them, so LINQ
		/// to SQL neither enforces nor navigates any link between rows through this value.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_父号", DbType="VarChar(16)")]
		public string 父号
		{
			get
			{
				return this._父号;
			}
			set
			{
				if ((this._父号 != value))
				{
					this.SendPropertyChanging();
					this._父号 = value;
					this.SendPropertyChanged("父号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_格式名称", DbType="NVarChar(32)")]
		public string 格式名称
		{
			get
			{
				return this._格式名称;
			}
			set
			{
				if ((this._格式名称 != value))
				{
					this.SendPropertyChanging();
					this._格式名称 = value;
					this.SendPropertyChanged("格式名称");
				}
			}
		}
		
		/// <summary>
		/// These balance columns are declared separately from the earlier groups with similar
		/// names, and the class keeps no relation between them.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期初余借", DbType="Money")]
		public System.Nullable<decimal> 期初余借
		{
			get
			{
				return this._期初余借;
			}
			set
			{
				if ((this._期初余借 != value))
				{
					this.SendPropertyChanging();
					this._期初余借 = value;
					this.SendPropertyChanged("期初余借");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期初余贷", DbType="Money")]
		public System.Nullable<decimal> 期初余贷
		{
			get
			{
				return this._期初余贷;
			}
			set
			{
				if ((this._期初余贷 != value))
				{
					this.SendPropertyChanging();
					this._期初余贷 = value;
					this.SendPropertyChanged("期初余贷");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期余额", DbType="Money")]
		public System.Nullable<decimal> 本期余额
		{
			get
			{
				return this._本期余额;
			}
			set
			{
				if ((this._本期余额 != value))
				{
					this.SendPropertyChanging();
					this._本期余额 = value;
					this.SendPropertyChanged("本期余额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期余借", DbType="Money")]
		public System.Nullable<decimal> 本期余借
		{
			get
			{
				return this._本期余借;
			}
			set
			{
				if ((this._本期余借 != value))
				{
					this.SendPropertyChanging();
					this._本期余借 = value;
					this.SendPropertyChanged("本期余借");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期余贷", DbType="Money")]
		public System.Nullable<decimal> 本期余贷
		{
			get
			{
				return this._本期余贷;
			}
			set
			{
				if ((this._本期余贷 != value))
				{
					this.SendPropertyChanging();
					this._本期余贷 = value;
					this.SendPropertyChanged("本期余贷");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期末余借", DbType="Money")]
		public System.Nullable<decimal> 期末余借
		{
			get
			{
				return this._期末余借;
			}
			set
			{
				if ((this._期末余借 != value))
				{
					this.SendPropertyChanging();
					this._期末余借 = value;
					this.SendPropertyChanged("期末余借");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期末余贷", DbType="Money")]
		public System.Nullable<decimal> 期末余贷
		{
			get
			{
				return this._期末余贷;
			}
			set
			{
				if ((this._期末余贷 != value))
				{
					this.SendPropertyChanging();
					this._期末余贷 = value;
					this.SendPropertyChanged("期末余贷");
				}
			}
		}
		
		/// <summary>
		/// Nullable bool over a nullable Bit gives three states; callers testing it must handle
		/// null separately from false.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_准则", DbType="Bit")]
		public System.Nullable<bool> 准则
		{
			get
			{
				return this._准则;
			}
			set
			{
				if ((this._准则 != value))
				{
					this.SendPropertyChanging();
					this._准则 = value;
					this.SendPropertyChanged("准则");
				}
			}
		}
		
		/// <summary>
		/// NVarChar(2) allows at most two characters; the setter accepts any length.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_标记", DbType="NVarChar(2)")]
		public string 标记
		{
			get
			{
				return this._标记;
			}
			set
			{
				if ((this._标记 != value))
				{
					this.SendPropertyChanging();
					this._标记 = value;
					this.SendPropertyChanged("标记");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_有效", DbType="Bit")]
		public System.Nullable<bool> 有效
		{
			get
			{
				return this._有效;
			}
			set
			{
				if ((this._有效 != value))
				{
					this.SendPropertyChanging();
					this._有效 = value;
					this.SendPropertyChanged("有效");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_y1", DbType="Int")]
		public System.Nullable<int> y1
		{
			get
			{
				return this._y1;
			}
			set
			{
				if ((this._y1 != value))
				{
					this.SendPropertyChanging();
					this._y1 = value;
					this.SendPropertyChanged("y1");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_y2", DbType="Int")]
		public System.Nullable<int> y2
		{
			get
			{
				return this._y2;
			}
			set
			{
				if ((this._y2 != value))
				{
					this.SendPropertyChanging();
					this._y2 = value;
					this.SendPropertyChanged("y2");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_末级", DbType="Bit")]
		public System.Nullable<bool> 末级
		{
			get
			{
				return this._末级;
			}
			set
			{
				if ((this._末级 != value))
				{
					this.SendPropertyChanging();
					this._末级 = value;
					this.SendPropertyChanged("末级");
				}
			}
		}
		
		/// <summary>
		/// Another non-Unicode VarChar(16) column, with the same width as 编号, and no code here ties
		/// the two values together.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BhUf", DbType="VarChar(16)")]
		public string BhUf
		{
			get
			{
				return this._BhUf;
			}
			set
			{
				if ((this._BhUf != value))
				{
					this.SendPropertyChanging();
					this._BhUf = value;
					this.SendPropertyChanged("BhUf");
				}
			}
		}
		
		/// <summary>
		/// The following Bit columns share the same pattern: nullable, three-state, and set
		/// independently with no rule here linking one flag to another.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_辅助", DbType="Bit")]
		public System.Nullable<bool> 辅助
		{
			get
			{
				return this._辅助;
			}
			set
			{
				if ((this._辅助 != value))
				{
					this.SendPropertyChanging();
					this._辅助 = value;
					this.SendPropertyChanged("辅助");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Bit")]
		public System.Nullable<bool> 数量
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户", DbType="Bit")]
		public System.Nullable<bool> 客户
		{
			get
			{
				return this._客户;
			}
			set
			{
				if ((this._客户 != value))
				{
					this.SendPropertyChanging();
					this._客户 = value;
					this.SendPropertyChanged("客户");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方", DbType="Bit")]
		public System.Nullable<bool> 供方
		{
			get
			{
				return this._供方;
			}
			set
			{
				if ((this._供方 != value))
				{
					this.SendPropertyChanging();
					this._供方 = value;
					this.SendPropertyChanged("供方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_职员", DbType="Bit")]
		public System.Nullable<bool> 职员
		{
			get
			{
				return this._职员;
			}
			set
			{
				if ((this._职员 != value))
				{
					this.SendPropertyChanging();
					this._职员 = value;
					this.SendPropertyChanged("职员");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织", DbType="Bit")]
		public System.Nullable<bool> 组织
		{
			get
			{
				return this._组织;
			}
			set
			{
				if ((this._组织 != value))
				{
					this.SendPropertyChanging();
					this._组织 = value;
					this.SendPropertyChanged("组织");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程", DbType="Bit")]
		public System.Nullable<bool> 工程
		{
			get
			{
				return this._工程;
			}
			set
			{
				if ((this._工程 != value))
				{
					this.SendPropertyChanging();
					this._工程 = value;
					this.SendPropertyChanged("工程");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备", DbType="Bit")]
		public System.Nullable<bool> 设备
		{
			get
			{
				return this._设备;
			}
			set
			{
				if ((this._设备 != value))
				{
					this.SendPropertyChanging();
					this._设备 = value;
					this.SendPropertyChanged("设备");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序", DbType="TinyInt")]
		public System.Nullable<byte> 序
		{
			get
			{
				return this._序;
			}
			set
			{
				if ((this._序 != value))
				{
					this.SendPropertyChanging();
					this._序 = value;
					this.SendPropertyChanged("序");
				}
			}
		}

		/// <summary>
		/// Same event pair as in 合同停租; a DataContext tracking this entity subscribes here to learn
		/// of pending modifications.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Same null-checked, virtual raise as in 合同停租, using this class's static empty-name args.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((PropertyChanging != null))
			{
				PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Fires after each changed field with that field's property name; nothing fires when a
		/// setter receives an equal value.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((PropertyChanged != null))
			{
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
