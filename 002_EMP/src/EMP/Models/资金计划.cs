#pragma warning disable 1591

namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	/// <summary>
	/// The name includes the dbo schema, and queries and SubmitChanges use it as written, so it
	/// must match the database object exactly.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.资金计划")]
	public class 资金计划 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared argument object with an empty property name serves every PropertyChanging
		/// event, so raising it allocates nothing, but listeners cannot learn from it which
		/// property is about to change.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Query results are written straight into these Storage fields, not through the setters,
		/// so loading raises no events. Until a query fills them or code assigns them, numbers
		/// start at 0, nullable values and strings at null, and 日期 at DateTime.MinValue.
		/// </summary>
		private int _ID;
		
		private System.Nullable<short> _zi;
		
		private System.Nullable<int> _工程ID;
		
		private string _单位简称;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private System.Nullable<decimal> _计划付款;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private string _备注;
		
		private short _gz;
		
		private string _类别;
		
		private System.Nullable<decimal> _审批付款;
		
		private System.Nullable<System.DateTime> _实际开工日期;
		
		private System.Nullable<System.DateTime> _实际竣工日期;
		
		private System.Nullable<decimal> _收入合同;
		
		private System.Nullable<decimal> _收入结算;
		
		private System.Nullable<decimal> _本期已收;
		
		private System.Nullable<decimal> _累计已收;
		
		private string _部门;
		
		private System.Nullable<char> _期类;
		
		private string _经办人;
		
		private System.Nullable<short> _期;
		
		private string _期名;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		private System.Nullable<bool> _显示;
		
		private System.Nullable<bool> _发出;
		
		private System.Nullable<bool> _生效;
		
		private System.Nullable<int> _项资;
		
		private string _工程名称;
		
		private System.Nullable<decimal> _期初可用;
		
		private System.Nullable<decimal> _计划收款;
		
		private System.Nullable<decimal> _期中可用;
		
		private System.Nullable<decimal> _期末可用;
		
		public 资金计划()
		{
		}
		
		/// <summary>
		/// With IDENTITY and IsDbGenerated, the database assigns the key on insert, and
		/// AutoSync.OnInsert copies it back into _ID after SubmitChanges. As primary key it
		/// identifies the row for updates and deletes, and LINQ to SQL does not accept a change to
		/// the key of an entity it already tracks.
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
				// A same-value assignment returns early, so no events fire and the tracker does
				// not treat the entity as modified. Every setter below has this guard.
				if ((this._ID != value))
				{
					// Changing is raised before the field is written so a tracker can still read
					// the old value; raising it after the assignment would lose the original.
					this.SendPropertyChanging();
					this._ID = value;
					// The string must equal the property name, because listeners such as data
					// binding look the property up by it, so a rename has to change both.
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt")]
		public System.Nullable<short> zi
		{
			get
			{
				return this._zi;
			}
			set
			{
				// For Nullable<short>, != is lifted: null to null counts as equal and raises
				// nothing, while null to 0 counts as a change.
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
		
		/// <summary>
		/// The column is NOT NULL and CanBeNull is false, yet the field starts null, so an insert
		/// needs it set. The setter checks neither null nor the ten-character limit, so either
		/// problem surfaces only at submit.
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
				// String != compares contents, not references, so assigning an equal string built
				// elsewhere raises no events.
				if ((this._单位简称 != value))
				{
					this.SendPropertyChanging();
					this._单位简称 = value;
					this.SendPropertyChanged("单位简称");
				}
			}
		}
		
		/// <summary>
		/// VarChar, unlike the NVarChar columns, is non-Unicode, so characters outside the database
		/// code page may not survive the round trip.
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
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime covers 1900-01-01 to 2079-06-06 and keeps whole minutes. This property is
		/// non-nullable with a default of DateTime.MinValue, so an unassigned 日期 is out of range
		/// and the insert fails. A time of 10:15:40 reads back as 10:16.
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
		/// Money keeps four decimal places, so an assigned 1.23456 is stored as 1.2346 and reads
		/// back as a different value. The same holds for every Money column here.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划付款", DbType="Money")]
		public System.Nullable<decimal> 计划付款
		{
			get
			{
				return this._计划付款;
			}
			set
			{
				if ((this._计划付款 != value))
				{
					this.SendPropertyChanging();
					this._计划付款 = value;
					this.SendPropertyChanged("计划付款");
				}
			}
		}
		
		/// <summary>
		/// Unlike 日期, this date may be null and is then stored as NULL. The SmallDateTime range and
		/// minute rounding still apply.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(50)")]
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
		/// Non-nullable short on a NOT NULL column, so an instance that never assigns it inserts 0
		/// rather than failing.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_审批付款", DbType="Money")]
		public System.Nullable<decimal> 审批付款
		{
			get
			{
				return this._审批付款;
			}
			set
			{
				if ((this._审批付款 != value))
				{
					this.SendPropertyChanging();
					this._审批付款 = value;
					this.SendPropertyChanged("审批付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际开工日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 实际开工日期
		{
			get
			{
				return this._实际开工日期;
			}
			set
			{
				if ((this._实际开工日期 != value))
				{
					this.SendPropertyChanging();
					this._实际开工日期 = value;
					this.SendPropertyChanged("实际开工日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际竣工日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 实际竣工日期
		{
			get
			{
				return this._实际竣工日期;
			}
			set
			{
				if ((this._实际竣工日期 != value))
				{
					this.SendPropertyChanging();
					this._实际竣工日期 = value;
					this.SendPropertyChanged("实际竣工日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收入合同", DbType="Money")]
		public System.Nullable<decimal> 收入合同
		{
			get
			{
				return this._收入合同;
			}
			set
			{
				if ((this._收入合同 != value))
				{
					this.SendPropertyChanging();
					this._收入合同 = value;
					this.SendPropertyChanged("收入合同");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收入结算", DbType="Money")]
		public System.Nullable<decimal> 收入结算
		{
			get
			{
				return this._收入结算;
			}
			set
			{
				if ((this._收入结算 != value))
				{
					this.SendPropertyChanging();
					this._收入结算 = value;
					this.SendPropertyChanged("收入结算");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期已收", DbType="Money")]
		public System.Nullable<decimal> 本期已收
		{
			get
			{
				return this._本期已收;
			}
			set
			{
				if ((this._本期已收 != value))
				{
					this.SendPropertyChanging();
					this._本期已收 = value;
					this.SendPropertyChanged("本期已收");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计已收", DbType="Money")]
		public System.Nullable<decimal> 累计已收
		{
			get
			{
				return this._累计已收;
			}
			set
			{
				if ((this._累计已收 != value))
				{
					this.SendPropertyChanging();
					this._累计已收 = value;
					this.SendPropertyChanged("累计已收");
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
		/// NChar(1) maps to a single nullable char, so a value longer than one character cannot be
		/// held by this property at all.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期类", DbType="NChar(1)")]
		public System.Nullable<char> 期类
		{
			get
			{
				return this._期类;
			}
			set
			{
				if ((this._期类 != value))
				{
					this.SendPropertyChanging();
					this._期类 = value;
					this.SendPropertyChanged("期类");
				}
			}
		}
		
		/// <summary>
		/// The column holds at most four characters. The setter does not check this, so a longer
		/// value fails only at submit.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期", DbType="SmallInt")]
		public System.Nullable<short> 期
		{
			get
			{
				return this._期;
			}
			set
			{
				if ((this._期 != value))
				{
					this.SendPropertyChanging();
					this._期 = value;
					this.SendPropertyChanged("期");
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
		/// TinyInt maps to byte, so the C# type itself limits values to 0–255 before they reach the
		/// database.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_项资", DbType="Int")]
		public System.Nullable<int> 项资
		{
			get
			{
				return this._项资;
			}
			set
			{
				if ((this._项资 != value))
				{
					this.SendPropertyChanging();
					this._项资 = value;
					this.SendPropertyChanged("项资");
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
		/// Each of the Money columns from here down is stored as assigned. Nothing in this class
		/// derives one from another or from 计划收款, so any relation among them is kept by the code
		/// that sets them.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期初可用", DbType="Money")]
		public System.Nullable<decimal> 期初可用
		{
			get
			{
				return this._期初可用;
			}
			set
			{
				if ((this._期初可用 != value))
				{
					this.SendPropertyChanging();
					this._期初可用 = value;
					this.SendPropertyChanged("期初可用");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划收款", DbType="Money")]
		public System.Nullable<decimal> 计划收款
		{
			get
			{
				return this._计划收款;
			}
			set
			{
				if ((this._计划收款 != value))
				{
					this.SendPropertyChanging();
					this._计划收款 = value;
					this.SendPropertyChanged("计划收款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期中可用", DbType="Money")]
		public System.Nullable<decimal> 期中可用
		{
			get
			{
				return this._期中可用;
			}
			set
			{
				if ((this._期中可用 != value))
				{
					this.SendPropertyChanging();
					this._期中可用 = value;
					this.SendPropertyChanged("期中可用");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_期末可用", DbType="Money")]
		public System.Nullable<decimal> 期末可用
		{
			get
			{
				return this._期末可用;
			}
			set
			{
				if ((this._期末可用 != value))
				{
					this.SendPropertyChanging();
					this._期末可用 = value;
					this.SendPropertyChanged("期末可用");
				}
			}
		}
		
		/// <summary>
		/// Raised with the shared empty-name arguments before any field changes. LINQ to SQL
		/// subscribes when it tracks an instance.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after the field holds the new value, carrying the property's name.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual, so a subclass can add work before every change. An override that skips this
		/// base call stops all listeners, a DataContext included, from learning of modifications.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Allocates new arguments on each call because each one carries its own property name,
		/// unlike the shared arguments used for the changing event.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
#pragma warning restore 1591
