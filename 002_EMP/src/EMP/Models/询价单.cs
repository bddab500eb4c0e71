/*
 * Maps one row of the dbo.询价单 table to a LINQ to SQL entity, one property per column, with SQL
 * types and nullability stated in the column attributes. Every setter follows the same sequence:
 * compare with the stored field, and only on a difference raise PropertyChanging, write the field,
 * then raise PropertyChanged with the property's name. The PropertyChanging notification lets a
 * DataContext's change tracker capture original values before an edit. Once an instance is
 * attached, fields should therefore change only through the properties. Rows are keyed by 编号,
 * while ID is a database-generated identity value that is read back after submits.
 */
using System;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Data;
using System.Linq.Expressions;
using System.ComponentModel;


namespace Emp.Models
{
	/// <summary>
	/// The table name includes the dbo schema. Renaming the table in the database requires changing
	/// this attribute, because no other mapping for the class appears here.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.询价单")]
	public class 询价单 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		/// <summary>
		/// One shared instance with an empty property name serves every PropertyChanging call.
		/// Listeners learn only that some property is about to change, not which one. Sharing the
		/// instance avoids an allocation per set.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Identity value assigned by the database. It is not the primary key; 编号 is.
		/// </summary>
		private int _ID;
		
		/// <summary>
		/// SmallDateTime is NOT NULL, and the field starts at DateTime's default value, which lies
		/// outside SmallDateTime's range. 日期 therefore has to be set before an insert.
		/// </summary>
		private System.DateTime _日期;
		
		private string _编号;
		
		private string _备注;
		
		private System.Nullable<short> _gz;
		
		private System.Nullable<decimal> _合价;
		
		/// <summary>
		/// 计划单ID and 计划单号 are stored as two plain columns. No association attribute links them
		/// here, so nothing in this class keeps them consistent with each other.
		/// </summary>
		private System.Nullable<int> _计划单ID;
		
		private string _计划单号;
		
		private string _经办人;
		
		private string _部门;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		/// <summary>
		/// Like the plan columns, 供方ID and the supplier name, contact and phone fields below are
		/// independent copies. Changing 供方ID does not refresh them.
		/// </summary>
		private System.Nullable<int> _供方ID;
		
		private string _供方名称;
		
		private string _供方联系人;
		
		private string _供方联系电话;
		
		private string _甲方名称;
		
		private string _甲方传真;
		
		private string _甲方联系电话;
		
		private string _收货地址;
		
		private string _收货人;
		
		private string _收货联系电话;
		
		private System.Nullable<int> _bi;
		
		private string _部位ID;
		
		private string _部位名称;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		private string _工程名称;
		
		private string _工程地点;
		
		/// <summary>
		/// zi is a non-nullable short. A new instance inserts 0 unless it is set.
		/// </summary>
		private short _zi;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		private System.Nullable<bool> _显示;
		
		private System.Nullable<bool> _发出;
		
		private System.Nullable<bool> _生效;
		
		private System.Nullable<int> _供方;
		
		private System.Nullable<int> _资源;
		
		private string _部项全称;
		
		/// <summary>
		/// The constructor sets nothing, so every field has its CLR default: null strings and
		/// nullables, 0 for ID and zi, and DateTime's default for 日期.
		/// </summary>
		public 询价单()
		{
		}
		
		/// <summary>
		/// IsDbGenerated means LINQ to SQL leaves this column out of INSERT statements and lets the
		/// database assign it. AutoSync.Always makes it re-read the value after both insert and
		/// update, so a value assigned in code before submitting is replaced. Re-reading the value
		/// goes through this setter and raises the change events like any other assignment.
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
				// The inequality test skips both events and the write when the same value is
				// assigned again. For example, setting ID to 5 when it already holds 5 notifies no
				// one. For string properties, != compares contents, not references.
				if ((this._ID != value))
				{
					// PropertyChanging is raised before the field is overwritten, so a subscriber
					// that reads the object during the event still sees the old value. Swapping
					// these three lines would make a change tracker record the new value as the
					// original.
					this.SendPropertyChanging();
					this._ID = value;
					// The name passed must match the property name exactly, because it is a string
					// literal. Renaming a property without updating its literal leaves bound
					// listeners watching a name that no longer exists.
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime keeps minutes, not seconds. For example, a value with 30 seconds or more
		/// rounds up to the next minute when stored, and AutoSync does not refresh it here, so the
		/// in-memory value can differ from the stored one.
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
		/// 编号 is the primary key: VarChar(10), NOT NULL, with CanBeNull=false. LINQ to SQL uses it
		/// to identify the row for updates and deletes and to map query results to a single tracked
		/// instance. The setter itself does not check the length; the column enforces the limit.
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
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt")]
		public System.Nullable<short> gz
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
		/// Money keeps four decimal places. A decimal with more places is rounded by the server,
		/// and 合价 is never recalculated from other fields in this class.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划单ID", DbType="Int")]
		public System.Nullable<int> 计划单ID
		{
			get
			{
				return this._计划单ID;
			}
			set
			{
				if ((this._计划单ID != value))
				{
					this.SendPropertyChanging();
					this._计划单ID = value;
					this.SendPropertyChanged("计划单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划单号", DbType="VarChar(10)")]
		public string 计划单号
		{
			get
			{
				return this._计划单号;
			}
			set
			{
				if ((this._计划单号 != value))
				{
					this.SendPropertyChanging();
					this._计划单号 = value;
					this.SendPropertyChanged("计划单号");
				}
			}
		}
		
		/// <summary>
		/// NVarChar(4) allows four characters. Like every string limit here, it is enforced by the
		/// database, not by the setter.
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
		
		/// <summary>
		/// A nullable bit gives three states: true, false, and null for not set. Code that tests
		/// this value has to handle null separately from false.
		/// </summary>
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
		/// 待签岗位 is a separate NVarChar(128) column. This class does not tie it to 待签, so setting
		/// one leaves the other as it was.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方联系人", DbType="NVarChar(4)")]
		public string 供方联系人
		{
			get
			{
				return this._供方联系人;
			}
			set
			{
				if ((this._供方联系人 != value))
				{
					this.SendPropertyChanging();
					this._供方联系人 = value;
					this.SendPropertyChanged("供方联系人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方联系电话", DbType="VarChar(16)")]
		public string 供方联系电话
		{
			get
			{
				return this._供方联系电话;
			}
			set
			{
				if ((this._供方联系电话 != value))
				{
					this.SendPropertyChanging();
					this._供方联系电话 = value;
					this.SendPropertyChanged("供方联系电话");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_甲方名称", DbType="NVarChar(24)")]
		public string 甲方名称
		{
			get
			{
				return this._甲方名称;
			}
			set
			{
				if ((this._甲方名称 != value))
				{
					this.SendPropertyChanging();
					this._甲方名称 = value;
					this.SendPropertyChanged("甲方名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_甲方传真", DbType="VarChar(16)")]
		public string 甲方传真
		{
			get
			{
				return this._甲方传真;
			}
			set
			{
				if ((this._甲方传真 != value))
				{
					this.SendPropertyChanging();
					this._甲方传真 = value;
					this.SendPropertyChanged("甲方传真");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_甲方联系电话", DbType="VarChar(16)")]
		public string 甲方联系电话
		{
			get
			{
				return this._甲方联系电话;
			}
			set
			{
				if ((this._甲方联系电话 != value))
				{
					this.SendPropertyChanging();
					this._甲方联系电话 = value;
					this.SendPropertyChanged("甲方联系电话");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收货地址", DbType="NVarChar(30)")]
		public string 收货地址
		{
			get
			{
				return this._收货地址;
			}
			set
			{
				if ((this._收货地址 != value))
				{
					this.SendPropertyChanging();
					this._收货地址 = value;
					this.SendPropertyChanged("收货地址");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收货人", DbType="NVarChar(4)")]
		public string 收货人
		{
			get
			{
				return this._收货人;
			}
			set
			{
				if ((this._收货人 != value))
				{
					this.SendPropertyChanging();
					this._收货人 = value;
					this.SendPropertyChanged("收货人");
				}
			}
		}
		
		/// <summary>
		/// Unlike the two other phone columns, which are VarChar(16), this one is NVarChar(16).
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_收货联系电话", DbType="NVarChar(16)")]
		public string 收货联系电话
		{
			get
			{
				return this._收货联系电话;
			}
			set
			{
				if ((this._收货联系电话 != value))
				{
					this.SendPropertyChanging();
					this._收货联系电话 = value;
					this.SendPropertyChanged("收货联系电话");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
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
		/// zi is SmallInt NOT NULL, unlike the nullable gz.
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
		
		/// <summary>
		/// Declared NOT NULL with CanBeNull=false, so 分子简称 must be set before submitting. The
		/// setter accepts null without complaint.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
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
		/// TinyInt maps to byte, so values range from 0 to 255.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方", DbType="Int")]
		public System.Nullable<int> 供方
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源", DbType="Int")]
		public System.Nullable<int> 资源
		{
			get
			{
				return this._资源;
			}
			set
			{
				if ((this._资源 != value))
				{
					this.SendPropertyChanging();
					this._资源 = value;
					this.SendPropertyChanged("资源");
				}
			}
		}
		
		/// <summary>
		/// 部项全称 is the longest text column, at NVarChar(200).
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
		/// A DataContext tracking this entity subscribes here. The event is raised only through
		/// SendPropertyChanging.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Declared protected virtual so a subclass can change how notifications go out. Every
		/// setter calls it before writing its field.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			// The null check means no subscriber, no work. In that case setters only compare and
			// assign.
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				// Unlike PropertyChanging, a new args object is created on every call, because
				// each carries the specific property name.
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
