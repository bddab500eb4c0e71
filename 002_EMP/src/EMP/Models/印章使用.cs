/*
 * Maps each row of the dbo.印章使用 table to an object for LINQ to SQL, with one private field per
 * column and a public property that reads and writes that field. Every setter compares the new
 * value with the stored one. Only when they differ does it raise PropertyChanging, assign the
 * field, then raise PropertyChanged with the property's own name. A DataContext uses the changing
 * event to copy the original values before an edit, and that order lets it later build an UPDATE
 * of only the edited columns. Loading from the database writes the fields directly through each
 * column's Storage name, so no events fire then.
 */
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
	/// The table name includes its schema, so the mapping targets dbo.印章使用 whatever the
	/// connection's default schema is. The class declares no associations, so related rows are
	/// reached only by their key values.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.印章使用")]
	public class 印章使用 : INotifyPropertyChanging, INotifyPropertyChanged
	{

		/// <summary>
		/// One shared argument object with an empty property name is reused for every
		/// PropertyChanging event. Raising the event therefore allocates nothing, but a listener
		/// cannot tell from it which property is about to change; PropertyChanged carries the name
		/// instead.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);

		/// <summary>
		/// LINQ to SQL fills these fields directly by the Storage names in the Column attributes,
		/// so renaming a field without updating its Storage string breaks loading.
		/// </summary>
		private int _ID;

		private string _编号;

		/// <summary>
		/// Nullable fields map to columns that allow NULL: a null is written as NULL, and a NULL
		/// column reads back as null rather than 0 or false.
		/// </summary>
		private int? _印章ID;

		private string _印章编号;

		private string _名称;

		private int? _序号;

		private string _备注;

		private string _经办人;

		private System.Nullable<System.DateTime> _日期;

		private System.Nullable<System.DateTime> _开始日期;

		private System.Nullable<System.DateTime> _结束日期;

		private System.Nullable<short> _zi;

		private string _分子简称;

		private System.Nullable<System.DateTime> _签批日期;

		private System.Nullable<bool> _待签;

		private string _待签岗位;

		private System.Nullable<short> _份数;

		private System.Nullable<bool> _公章;

		private System.Nullable<bool> _人名章;

		private string _部门;

		/// <summary>
		/// Unlike the other SmallInt columns this one is NOT NULL, so the field is a plain short. A
		/// new object starts at 0, and an insert writes that 0 unless the property is set first.
		/// </summary>
		private short _gz;

		private string _类别;

		private System.Nullable<int> _投作ID;

		private System.Nullable<int> _投程ID;

		private string _投程名称;

		private System.Nullable<System.DateTime> _归还日期;

		/// <summary>
		/// Held as a byte because the column is TinyInt, so only 0 to 255 or null fit.
		/// </summary>
		private System.Nullable<byte> _附件;

		private System.Nullable<int> _大小;

		private System.Nullable<bool> _显示;

		private System.Nullable<bool> _发出;

		private System.Nullable<bool> _生效;

		private System.Nullable<bool> _项目章;

		private System.Nullable<bool> _合同章;

		private System.Nullable<bool> _资料章;

		private System.Nullable<bool> _结算章;

		/// <summary>
		/// LINQ to SQL needs this parameterless constructor to create objects when it reads rows.
		/// It sets nothing, so every field starts at its type's default.
		/// </summary>
		public 印章使用()
		{
		}

		/// <summary>
		/// The database assigns this identity value, so the insert leaves the column out. With
		/// AutoSync.OnInsert the generated number is read back into _ID after SubmitChanges, so a
		/// new object shows 0 until then.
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
				// Assigning a value equal to the current one skips both events, so the object is
				// not marked as changed.
				if ((this._ID != value))
				{
					// Raised before the field is written so a tracking DataContext can copy the
					// old value first; raising it after the assignment would lose the original.
					this.SendPropertyChanging();
					this._ID = value;
					// The name passed must match the property name exactly, since listeners and
					// data binding match on this string.
					this.SendPropertyChanged("ID");
				}
			}
		}

		/// <summary>
		/// The class checks neither the 10-character limit nor whether the text fits a single-byte
		/// VarChar column; both are left to the database when the row is submitted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10)")]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				// For strings != compares contents, not references, and treats null as different
				// from an empty string, so switching null to "" raises both events.
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_印章ID", DbType="Int")]
		public int? 印章ID
		{
			get
			{
				return this._印章ID;
			}
			set
			{
				// This is a lifted comparison on int?: null against null counts as equal, and null
				// against any number as different. Clearing a value to null therefore raises
				// events like any other change.
				if ((this._印章ID != value))
				{
					this.SendPropertyChanging();
					this._印章ID = value;
					this.SendPropertyChanged("印章ID");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_印章编号", DbType="VarChar(10)")]
		public string 印章编号
		{
			get
			{
				return this._印章编号;
			}
			set
			{
				if ((this._印章编号 != value))
				{
					this.SendPropertyChanging();
					this._印章编号 = value;
					this.SendPropertyChanged("印章编号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(30)")]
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="Int")]
		public int? 序号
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

		/// <summary>
		/// Only four characters fit this column, and nothing here truncates or rejects a longer
		/// value.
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

		/// <summary>
		/// SmallDateTime holds a narrower range than DateTime and keeps only minutes. A DateTime
		/// outside that range, such as DateTime.MinValue, is not caught here and only fails when
		/// submitted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 日期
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt")]
		public System.Nullable<short> zi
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
		/// Bit columns map to bool?, so each flag has three states. Reading code decides how null
		/// counts, for example GetValueOrDefault() treats it as false.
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
		/// The short type already limits the value to -32768 through 32767, matching the SmallInt
		/// column.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_份数", DbType="SmallInt")]
		public System.Nullable<short> 份数
		{
			get
			{
				return this._份数;
			}
			set
			{
				if ((this._份数 != value))
				{
					this.SendPropertyChanging();
					this._份数 = value;
					this.SendPropertyChanged("份数");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_公章", DbType="Bit")]
		public System.Nullable<bool> 公章
		{
			get
			{
				return this._公章;
			}
			set
			{
				if ((this._公章 != value))
				{
					this.SendPropertyChanging();
					this._公章 = value;
					this.SendPropertyChanged("公章");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_人名章", DbType="Bit")]
		public System.Nullable<bool> 人名章
		{
			get
			{
				return this._人名章;
			}
			set
			{
				if ((this._人名章 != value))
				{
					this.SendPropertyChanging();
					this._人名章 = value;
					this.SendPropertyChanged("人名章");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_投作ID", DbType="Int")]
		public int? 投作ID
		{
			get
			{
				return this._投作ID;
			}
			set
			{
				if ((this._投作ID != value))
				{
					this.SendPropertyChanging();
					this._投作ID = value;
					this.SendPropertyChanged("投作ID");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_投程ID", DbType="Int")]
		public int? 投程ID
		{
			get
			{
				return this._投程ID;
			}
			set
			{
				if ((this._投程ID != value))
				{
					this.SendPropertyChanging();
					this._投程ID = value;
					this.SendPropertyChanged("投程ID");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_投程名称", DbType="NVarChar(24)")]
		public string 投程名称
		{
			get
			{
				return this._投程名称;
			}
			set
			{
				if ((this._投程名称 != value))
				{
					this.SendPropertyChanging();
					this._投程名称 = value;
					this.SendPropertyChanged("投程名称");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_归还日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 归还日期
		{
			get
			{
				return this._归还日期;
			}
			set
			{
				if ((this._归还日期 != value))
				{
					this.SendPropertyChanging();
					this._归还日期 = value;
					this.SendPropertyChanged("归还日期");
				}
			}
		}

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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_项目章", DbType="Bit")]
		public System.Nullable<bool> 项目章
		{
			get
			{
				return this._项目章;
			}
			set
			{
				if ((this._项目章 != value))
				{
					this.SendPropertyChanging();
					this._项目章 = value;
					this.SendPropertyChanged("项目章");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同章", DbType="Bit")]
		public System.Nullable<bool> 合同章
		{
			get
			{
				return this._合同章;
			}
			set
			{
				if ((this._合同章 != value))
				{
					this.SendPropertyChanging();
					this._合同章 = value;
					this.SendPropertyChanged("合同章");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资料章", DbType="Bit")]
		public System.Nullable<bool> 资料章
		{
			get
			{
				return this._资料章;
			}
			set
			{
				if ((this._资料章 != value))
				{
					this.SendPropertyChanging();
					this._资料章 = value;
					this.SendPropertyChanged("资料章");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结算章", DbType="Bit")]
		public System.Nullable<bool> 结算章
		{
			get
			{
				return this._结算章;
			}
			set
			{
				if ((this._结算章 != value))
				{
					this.SendPropertyChanging();
					this._结算章 = value;
					this.SendPropertyChanged("结算章");
				}
			}
		}

		public event PropertyChangingEventHandler PropertyChanging;

		public event PropertyChangedEventHandler PropertyChanged;

		/// <summary>
		/// Checks for subscribers first because invoking an event with no handlers would throw a
		/// NullReferenceException. The method is virtual, so a derived class can override how the
		/// notification is sent.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				// Always sends the shared empty-name arguments, never a property name.
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}

		/// <summary>
		/// Builds a fresh argument object carrying propertyName on each call; only setters whose
		/// value actually differs reach here.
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
