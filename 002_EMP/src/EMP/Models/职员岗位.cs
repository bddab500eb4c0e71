/*
 * LINQ to SQL entity for the dbo.职员岗位 table, keyed jointly by 序号 and 职员ID. Each setter compares
 * the new value with the stored one and, only when they differ, raises PropertyChanging, writes
 * the field, then raises PropertyChanged, which is how a DataContext's change tracker learns that
 * the entity must be updated on SubmitChanges.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Linq.Expressions;

namespace Emp.Models
{
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.职员岗位")]
	public class 职员岗位 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		/// <summary>
		/// One shared instance with an empty property name serves every PropertyChanging raise; the
		/// tracker only needs to know a change is coming so it can copy the original values, not
		/// which property.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private string _姓名;
		
		private byte _序号;
		
		private string _岗位;
		
		private System.Nullable<short> _zi;
		
		private int _职员ID;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private string _部门;
		
		private string _组织ID;
		
		private string _组织名称;
		
		private System.Nullable<bool> _开资;
		
		public 职员岗位()
		{
		}
		
		/// <summary>
		/// NOT NULL and at most four characters in the database; the setter itself checks neither
		/// null nor length.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_姓名", DbType="NVarChar(4) NOT NULL", CanBeNull=false)]
		public string 姓名
		{
			get
			{
				return this._姓名;
			}
			set
			{
				// Skipping equal values keeps an unchanged assignment from marking the entity
				// dirty or causing an UPDATE.
				if ((this._姓名 != value))
				{
					// Changing must come before the field write so the tracker can capture the old
					// value; raising it afterwards would record the new value as the original.
					this.SendPropertyChanging();
					this._姓名 = value;
					this.SendPropertyChanged("姓名");
				}
			}
		}
		
		/// <summary>
		/// 序号 and 职员ID together form the primary key, so two rows may share either value but not
		/// both; LINQ to SQL identifies tracked objects by this pair and does not allow it to
		/// change on an entity it already tracks.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="TinyInt NOT NULL", IsPrimaryKey=true)]
		public byte 序号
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_岗位", DbType="NVarChar(10)")]
		public string 岗位
		{
			get
			{
				return this._岗位;
			}
			set
			{
				if ((this._岗位 != value))
				{
					this.SendPropertyChanging();
					this._岗位 = value;
					this.SendPropertyChanged("岗位");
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
				// The lifted != treats null and any value as different, so setting zi from null to
				// 0 raises both events, while null to null raises none.
				if ((this._zi != value))
				{
					this.SendPropertyChanging();
					this._zi = value;
					this.SendPropertyChanged("zi");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_职员ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 职员ID
		{
			get
			{
				return this._职员ID;
			}
			set
			{
				if ((this._职员ID != value))
				{
					this.SendPropertyChanging();
					this._职员ID = value;
					this.SendPropertyChanged("职员ID");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织ID", DbType="VarChar(20)")]
		public string 组织ID
		{
			get
			{
				return this._组织ID;
			}
			set
			{
				if ((this._组织ID != value))
				{
					this.SendPropertyChanging();
					this._组织ID = value;
					this.SendPropertyChanged("组织ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织名称", DbType="NVarChar(10)")]
		public string 组织名称
		{
			get
			{
				return this._组织名称;
			}
			set
			{
				if ((this._组织名称 != value))
				{
					this.SendPropertyChanging();
					this._组织名称 = value;
					this.SendPropertyChanged("组织名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开资", DbType="Bit")]
		public System.Nullable<bool> 开资
		{
			get
			{
				return this._开资;
			}
			set
			{
				if ((this._开资 != value))
				{
					this.SendPropertyChanging();
					this._开资 = value;
					this.SendPropertyChanged("开资");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;

		/// <summary>
		/// Virtual so a derived type can change how notifications are raised; with no subscriber
		/// the events are skipped and only the field changes.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
