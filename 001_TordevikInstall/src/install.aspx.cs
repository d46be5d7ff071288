/*
 * Runs a step-by-step web installer that makes the site writable-checked, points web.config at a
 * SQL Server database, builds the schema and stores the first site and administrator. Each button
 * handler runs on a new page instance, so every setting is kept in ViewState between postbacks,
 * and `step` records which stage has been reached. OnLoad seeds defaults on the first request,
 * Step1 tests the site root for write access, Step3 reads and tests the database logins and
 * rewrites web.config, and Step4 creates or reuses the database, runs the SQL scripts, saves the
 * site record and creates the admin account. A failing stage sets errorInfo and returns without
 * advancing `step`. Three connection-string builders separate the site's own login, the manager
 * login on the target catalog, and the manager login on master.
 */
using Tordevik.CMS.BaseModule.BLL;
using Tordevik.CMS.BaseModule.Entity;
using Tordevik.Common;
using Tordevik.MembershipModule;
using Tordevik.MembershipModule.BLL;
using Tordevik.MembershipModule.Entity;
using System;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Configuration;
using System.Web.UI;
using System.Security;
using Tordevik.Data;
using System.Collections.Generic;

namespace Tordevik.Install
{
    /// <summary>
    /// Installer page; handlers advance `step` only after their work succeeds, so a failed postback
    /// leaves the user on the same stage with errorInfo set.
    /// </summary>
    public class install : System.Web.UI.Page
    {
        // The compiled page's static markup (its string resource) is not in this source.
        protected new object ReadStringResource() { return null; }
        protected new LiteralControl CreateResourceBasedLiteralControl(int offset, int size, bool fAsciiOnly) { return new LiteralControl(); }
        protected int step
        {
            // Unboxes directly, so the key must already be set before any read; OnLoad sets it on
            // the first request and ViewState carries it afterwards. The other int and bool
            // properties below follow the same rule.
            get { return (int)ViewState["step"]; }
            set { ViewState["step"] = value; }
        }
        /// <summary>
        /// Plain auto-property, not ViewState, so an error message lives only for the request that
        /// produced it.
        /// </summary>
        protected string errorInfo { get; set; }
        protected string SystemCheckResult
        {
            get { return ViewState["SystemCheckResult"] as string; }
            set { ViewState["SystemCheckResult"] = value; }
        }
        //数据库相关参数
        protected string db_userid
        {
            // Login the running site will use; the db_manager_* pair below is the administrative
            // login used only during installation for creating, dropping and scripting.
            get { return ViewState["db_userid"] as string; }
            set { ViewState["db_userid"] = value; }
        }
        protected string db_password
        {
            get { return ViewState["db_password"] as string; }
            set { ViewState["db_password"] = value; }
        }
        protected bool db_createdb
        {
            get { return (bool)ViewState["db_createdb"]; }
            set { ViewState["db_createdb"] = value; }
        }
        protected string db_manager_userid
        {
            get { return ViewState["db_manager_userid"] as string; }
            set { ViewState["db_manager_userid"] = value; }
        }
        protected string db_manager_password
        {
            get { return ViewState["db_manager_password"] as string; }
            set { ViewState["db_manager_password"] = value; }
        }
        protected string db_server
        {
            get { return ViewState["db_server"] as string; }
            set { ViewState["db_server"] = value; }
        }
        protected string db_initial_catalog
        {
            get { return ViewState["db_initial_catalog"] as string; }
            set { ViewState["db_initial_catalog"] = value; }
        }
        protected string db_table_prefix
        {
            get { return ViewState["db_table_prefix"] as string; }
            set { ViewState["db_table_prefix"] = value; }
        }
        protected string db_type
        {
            get { return ViewState["db_type"] as string; }
            set { ViewState["db_type"] = value; }
        }
        //管理员帐户相关参数
        protected string admin_username 
        {
            get { return ViewState["admin_username"] as string; }
            set { ViewState["admin_username"] = value; }
        }
        protected string admin_password 
        {
            get { return ViewState["admin_password"] as string; }
            set { ViewState["admin_password"] = value; }
        }
        //站点信息
        protected string site_path
        {
            get { return ViewState["site_path"] as string; }
            set { ViewState["site_path"] = value; }
            
        }
        protected string site_domain
        {
            get { return ViewState["site_domain"] as string ; }
            set { ViewState["site_domain"] = value; }
           
        }
        protected string site_title
        {
            get { return ViewState["site_title"] as string; }
            set { ViewState["site_title"] = value; }
           
        }
        protected string site_indexTempatePage
        {
            get { return ViewState["site_indexTempatePage"] as string; }
            set { ViewState["site_indexTempatePage"] = value; }
            
        }
        protected string site_templatePath
        {
            get { return ViewState["site_templatePath"] as string; }
            set { ViewState["site_templatePath"] = value; }
            
        }
        protected bool site_isDynamicView
        {
            get { return (bool)ViewState["site_isDynamicView"]; }
            set { ViewState["site_isDynamicView"] = value; }
           
        }
        protected string site_specialDefaultName
        {
            get { return (string)ViewState["site_specialDefaultName"]; }
            set { ViewState["site_specialDefaultName"] = value; }
        }
        protected int site_specialPathType
        {
            get { return (int)ViewState["site_specialPathType"]; }
            set { ViewState["site_specialPathType"] = value; }
        }
        protected int site_columnPathType
        {
            get { return (int)ViewState["site_columnPathType"]; }
            set { ViewState["site_columnPathType"] = value; }
        }
        protected string site_columnDefaultName
        {
            get { return (string)ViewState["site_columnDefaultName"]; }
            set { ViewState["site_columnDefaultName"] = value; }
        }
        protected string site_defaultHtmlPage
        {
            get { return (string)ViewState["site_defaultHtmlPage"]; }
            set { ViewState["site_defaultHtmlPage"] = value; }
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            // Defaults are seeded only on the first GET; on postbacks the values come back from
            // ViewState and may have been changed by the handlers.
            if (!IsPostBack)
            {
                // 通过读取AppSettings["notInstall"]的值来判断是否允许安装
                if (!this.EnsureInstallEnabled())
                {
                    return;
                }
                // 初始化默认安装参数
                this.admin_password = string.Empty;
                // db_type "0" is the only case the connection-string builders handle. Both path
                // types default to Rewrite and site_domain to "/", and these site settings stay
                // fixed because Step4 overwrites only title, domain and admin fields.
                this.admin_username = "admin";
                this.db_initial_catalog = "koocms";
                this.db_manager_password = string.Empty;
                this.db_manager_userid = "sa";
                this.db_password = string.Empty;
                this.db_server = "(local)";
                this.db_table_prefix = "tordevik_";
                this.db_type = "0";
                this.db_userid = "";
                this.db_createdb = true;
                this.site_columnDefaultName = "default.html";
                this.site_columnPathType = ((int)(Tordevik.CMS.BaseModule.PathType.Rewrite));
                this.site_defaultHtmlPage = "default.html";
                this.site_indexTempatePage = "default.tordevik";
                this.site_isDynamicView = true;
                this.site_path = "/";
                this.site_specialDefaultName = "default.html";
                this.site_specialPathType = ((int)(Tordevik.CMS.BaseModule.PathType.Rewrite));
                this.site_templatePath = "template/default";
                this.site_title = string.Empty;
                this.site_domain = "/";
                // Step 0 means no stage has been entered yet.
                this.step = 0;
            }
        }
        protected void ReCheckFolder(object sender, EventArgs e)
        {
            // Re-runs the folder check so SystemCheckResult is rebuilt after the user changes
            // permissions.
            Step1(this, e);
        }
        protected void Step1(object sender, EventArgs e)
        {
            // show check folders
            this.step = 1;
            string checkresult = string.Empty;
            // Placeholders: {0} item label, {1} pass or fail text, {2} icon file. A writable root
            // gives "通过" and ok.gif; otherwise "不通过" and error.gif.
            string itemTemplate = "<tr>\r\n             <td>\r\n                 对 {0} 验证{1}\r\n             </td>\r\n             <td style=\"width: 50px\" align=\"center\">\r\n                 <img src=\"images/{2}\" />\r\n             </td>\r\n         </tr> ";
            // 检查站点根目录
            string rootPath = Server.MapPath(this.site_path);
            bool result = CheckFolderPermission(rootPath);
            checkresult += String.Format(itemTemplate, "站点根目录", result ? "通过" : "不通过", result ? "ok.gif" : "error.gif");
            // Assigned rather than appended, so each check replaces the previous result, which
            // holds a single row.
            this.SystemCheckResult = checkresult;
        }
        protected void Step2(object sender, EventArgs e)
        {
            this.step = 2;
        }
        protected void BackToStep1(object sender, EventArgs e)
        {
            this.step = 1;
        }
        protected void BackToStep2(object sender, EventArgs e)
        {
            this.step = 2;
        }
        protected void Step3(object sender, EventArgs e)
        {
            // OnLoad checks only on the first request, so this postback handler repeats the check
            // before touching configuration.
            if (!this.EnsureInstallEnabled())
            {
                return;
            }
            this.db_initial_catalog = WebHelper.GetString(Request, "db_initial_catalog");
            this.db_manager_password = WebHelper.GetString(Request, "db_manager_password");
            this.db_manager_userid = WebHelper.GetString(Request, "db_manager_userid");
            this.db_password = WebHelper.GetString(Request, "db_password");
            this.db_server = WebHelper.GetString(Request, "db_server");
            this.db_userid = WebHelper.GetString(Request, "db_userid");
            // Case-insensitive match on "True"; a missing field or any other text yields false,
            // which means reusing an existing database.
            this.db_createdb = string.Compare("True", WebHelper.GetString(Request, "db_createdb"), true) == 0;

            // The manager login must at least authenticate against master before anything is
            // written.
            if (!this.CheckDbManagerUserInfo())
            {
                this.errorInfo = string.Format("使用帐号{0}连接数据库失败。", this.db_manager_userid);
                return;
            }
            // The site login is tested now only when an existing database will be reused. When the
            // database is to be created, Step4 creates the login if it cannot connect.
            if (CheckDatabaseExists() && !this.db_createdb)
            {
                if (!this.CheckDbUserInfo())
                {
                    this.errorInfo = string.Format("使用帐号{0}连接数据库失败。", this.db_userid);
                    return;
                }
            }
            try
            {
                // Errors raised while loading or editing web.config land here; the write itself
                // happens later on a background thread, so its failure is not caught by this
                // block.
                this.SaveDbConfig();
            }
            catch (Exception ex)
            {
                this.errorInfo = "保存数据库连接信息失败。\r\n" + ex.Message + ex.StackTrace;
                return;
            }
            // Step4 does not call EnsureInstallEnabled: SaveDbConfig removed the notInstall key,
            // and once that file is in force the check would end the request.
            this.step = 3;
        }
        protected void Step4(object sender, EventArgs e)
        {
            this.admin_password = WebHelper.GetString(Request, "admin_password");
            this.admin_username = WebHelper.GetString(Request, "admin_username");
            this.site_title = WebHelper.GetString(Request, "site_title");
            this.site_domain = WebHelper.GetString(Request, "site_domain");
            // 执行数据库安装
            if (this.db_createdb)
            {
                if (this.CheckDatabaseExists())
                {
                    this.DeleteDatabase();
                }
                try
                {
                    this.CreateDatabase();
                }
                catch (Exception)
                {
                    this.errorInfo = "创建数据库失败，请检查数据库管理员是否具有足够权限。";
                    return;
                }
                // A login that already authenticates is kept; sp_addlogin would fail on a
                // duplicate name.
                if (!this.CheckDbUserInfo())
                {
                    try
                    {
                        this.CreateDatabaseUserForSql2000();
                    }
                    catch (Exception exp)
                    {
                        this.errorInfo = "创建数据库用户失败，请检查数据库管理员是否具有足够权限。\r\n" + exp.Message + exp.StackTrace;
                        return;
                    }
                }
                try
                {
                    this.CreateUserMapForSql2000();
                }
                catch (Exception exp)
                {
                    this.errorInfo = "创建数据库用户映射失败，请检查数据库管理员是否具有足够权限。\r\n" + exp.Message + exp.StackTrace;
                    return;
                }
            }
            else if (!this.CheckDatabaseExists())
            {
                this.errorInfo = string.Format("数据库名{0}不存在。", this.db_initial_catalog);
                return;
            }

            try
            {
                // Runs only after the database exists and the login is mapped; the scripts connect
                // as the manager, not as the site login.
                this.InstallTableAndSp();
            }
            catch (Exception exp)
            {
                this.errorInfo = "执行SQL操作失败。\r\n" + exp.Message + exp.StackTrace;
                return;
            }
            // 写入站点信息
            try
            {
                // SaveSiteInfo and the user and role calls below go through the business layer,
                // which reads the connection string written in Step3.
                this.SaveSiteInfo();
            }
            catch (Exception exp)
            {
                this.errorInfo = "保存站点信息失败。\r\n" + exp.Message + exp.StackTrace;
                return;
            }

            // 创建管理员用户
            Users users = new Users();
            UserCreateUpdateStatus status = default(UserCreateUpdateStatus);
            // The e-mail address is fixed and the account is created as approved; the outcome
            // comes back through the ref status rather than a return value.
            UserInfo admin = users.CreateUser(this.admin_username, this.admin_password, "admin@admin.com", string.Empty, string.Empty, true, Request.UserHostAddress, ref status);
            if (status != UserCreateUpdateStatus.Created)
            {
                this.errorInfo = string.Format("创建管理员帐户失败:{0}。", status.ToString());
                return;
            }
            // 将管理员帐户加入系统管理员角色
            Roles roles = new Roles();
            // The role id comes from Modules; a false return means the membership row was not
            // added.
            if (!roles.AddRolesToUser(admin.UserId, new int[] { Modules.AdministratorsRoleId }))
            {
                this.errorInfo = "添加帐户到系统管理员角色失败。";
                return;
            }
            this.step = 4;
        }
        /// <summary>
        /// Reads the listed script files in order, splits each into batches on GO lines, and runs
        /// every batch on one manager connection in that order. The first failing batch stops the
        /// run and rethrows, leaving the batches before it applied.
        /// </summary>
        private void InstallTableAndSp()
        {
            string connString = this.genDBStringByManager();
            string currentSql = string.Empty;

            // split sql
            List<string> sqls = new List<string>();
            List<string> sqlfiles = new List<string>();
            // List order is execution order, so a script that depends on objects from another must
            // come after it.
            sqlfiles.Add("sql_common.sql");
            sqlfiles.Add("sql1_membership.sql");
            sqlfiles.Add("sql2_cms.sql");
            sqlfiles.Add("sql3_log.sql");
            sqlfiles.Add("sql4_privatemessage.sql");
            sqlfiles.Add("sql5_news.sql");
            sqlfiles.Add("sql6_comment.sql");
            sqlfiles.Add("sql7_ebook.sql");
            sqlfiles.Add("sql8_ads.sql");
            sqlfiles.Add("sql9_widget.sql");
            sqlfiles.Add("sql10_survey.sql");
            sqlfiles.Add("sql_11point.sql");
            sqlfiles.Add("sql_12friendlink.sql");
            sqlfiles.Add("sql13_contentsurvey.sql");
            sqlfiles.Add("sql14_customform.sql");
            sqlfiles.ForEach(@file =>
            {
                string currentfilepath = HttpRuntime.AppDomainAppPath;
                // Scripts are looked up under install/sql/sqlserver inside the application folder.
                currentfilepath = Path.Combine(currentfilepath, "install", "sql", "sqlserver", file);
                string sqlstring = FileHelper.ReadFile(currentfilepath);
                // A separator is "GO" with at least one whitespace character on each side, matched
                // case-sensitively. "CREATE TABLE a (...)\r\nGO\r\nCREATE PROC b ..." yields two
                // batches, while a trailing "GO" with nothing after it stays inside the last
                // batch.
                string[] temp = Regex.Split(sqlstring, @"\s+GO\s+", RegexOptions.Multiline);
                sqls.AddRange(temp);
            });

            Database db = new Database(DatabaseType.SqlServer, connString);
            DbConnection conn = null;
            try
            {
                // A single connection is reused for every batch instead of opening one per
                // statement.
                conn = db.GetConnection(true);
                sqls.ForEach(sql =>
                {
                    // Splitting leaves blank pieces, for example between consecutive GO lines;
                    // those are trimmed to empty and skipped.
                    sql = sql.Trim(new char[] { '\t', ' ', '\r', '\n' });
                    if (string.IsNullOrEmpty(sql))
                    {
                        return;
                    }
                    currentSql = sql;
                    var temp = db.GetSqlStringCommand(sql);
                    temp.Connection = conn;
                    temp.ExecuteNonQuery();
                });
            }
            catch (Exception exp)
            {
                throw exp;
            }
            finally
            {
                // Closed only when it was actually opened and is still open, so a failure inside
                // GetConnection leaves nothing to close.
                if (conn != null && conn.State != ConnectionState.Closed)
                {
                    conn.Close();
                    conn.Dispose();
                }
            }
        }
        /// <summary>
        /// Loads web.config as plain XML, points the connection string named 'tordevik' at the site
        /// login and deletes the notInstall key, which disables later installer runs. If either
        /// node is missing, the cast or ParentNode access throws and Step3 reports it.
        /// </summary>
        private void SaveDbConfig()
        {
            // Mono's Configuration.Save writes the file anew, losing sections such as system.data: edit the two settings in place.
            string path = Server.MapPath("~/web.config");
            System.Xml.XmlDocument config = new System.Xml.XmlDocument();
            config.Load(path);
            ((System.Xml.XmlElement)config.SelectSingleNode("/configuration/connectionStrings/add[@name='tordevik']")).SetAttribute("connectionString", genDBConfigString());
            System.Xml.XmlNode notInstall = config.SelectSingleNode("/configuration/appSettings/add[@key='notInstall']");
            notInstall.ParentNode.RemoveChild(notInstall);
            // Mono restarts the site the moment web.config changes, losing the answer to this request: save once it is sent.
            System.Threading.ThreadPool.QueueUserWorkItem(delegate { System.Threading.Thread.Sleep(1000); config.Save(path); });
            ConfigurationManager.RefreshSection("ConnectionStrings");
        }
        private void SaveSiteInfo()
        {
            // Builds the site record from ViewState. The URL is stored as relative, and
            // PhysicalPath and the release configuration start empty.
            SiteInfo site = new SiteInfo();
            site.AbsoluteUrl = this.site_domain;
            site.ColumnDefaultName = this.site_columnDefaultName;
            site.ColumnPathType = this.site_columnPathType;
            site.DefaultHtmlPage = this.site_defaultHtmlPage;
            site.IndexTempatePage = this.site_indexTempatePage;
            site.IsAbsoluteUrl = false;
            site.IsDynamicView = this.site_isDynamicView;
            site.PhysicalPath = string.Empty;
            site.ReleaseConfigInfoCollection = new Tordevik.Config.ReleaseConfigInfoCollection();
            site.SiteName = this.site_title;
            site.SpecialDefaultName = this.site_specialDefaultName;
            site.SpecialPathType = this.site_specialPathType;
            site.TemplatePath = this.site_templatePath;
            site.VirtualPath = this.site_path;
            Sites sites = new Sites();
            // Pooled SqlClient connections in this process may still point at sessions ended by
            // DeleteDatabase or at a catalog that was dropped and recreated; clearing the pools
            // makes the site calls open fresh connections.
            SqlConnection.ClearAllPools();
            // Any existing site record is removed first so the install leaves exactly the one
            // created next.
            sites.DeleteSite();
            site = sites.CreateSite(site);
        }
        /// <summary>
        /// Connection string written to web.config for the running site. For example, server
        /// "(local)", login "cms", password "p" and catalog "cms" give
        /// "server=(local);uid=cms;pwd=p;database=cms;Max Pool Size=1024;".
        /// </summary>
        string genDBConfigString()
        {
            string connectinoString = string.Empty;
            switch (this.db_type)
            {
                // The default label falls through to "0", so every db_type value yields a SQL
                // Server string.
                default:
                case "0":
                    connectinoString = string.Format("server={0};uid={1};pwd={2};database={3};Max Pool Size=1024;", this.db_server, this.db_userid, this.db_password, this.db_initial_catalog);
                    break;
            }
            return connectinoString;
        }
        /// <summary>
        /// Manager login on the target catalog with pooling off, so closing a connection really
        /// ends its session instead of leaving it held open on that catalog.
        /// </summary>
        string genDBStringByManager()
        {
            string connectinoString = string.Empty;
            switch (this.db_type)
            {
                default:
                case "0":
                    connectinoString = string.Format("server={0};uid={1};pwd={2};database={3};pooling=false", this.db_server, this.db_manager_userid, this.db_manager_password, this.db_initial_catalog);
                    break;
            }
            return connectinoString;
        }
        /// <summary>
        /// Manager login on master, for work that must run outside the target catalog: creating and
        /// dropping it, and creating logins.
        /// </summary>
        string genDBStringForMasterByManager()
        {
            string connectinoString = string.Empty;
            switch (this.db_type)
            {
                default:
                case "0":
                    connectinoString = string.Format("server={0};uid={1};pwd={2};database={3}", this.db_server, this.db_manager_userid, this.db_manager_password, "master");
                    break;
            }
            return connectinoString;
        }
        /// <summary>
        /// Installation is allowed only when AppSettings["notInstall"] parses as true, for example
        /// "true" or "True". A missing or unparseable value counts as false, so removing the key
        /// locks the installer.
        /// </summary>
        private bool EnsureInstallEnabled()
        {
            bool notInstall = false;
            bool.TryParse(ConfigurationManager.AppSettings["notInstall"], out notInstall);
            if (!notInstall)
            {
                Response.Write("安装模式已禁用，请修改站点根目录下web.config文件的AppSettings配置节，设置notInstall值为true。");
                // Response.End stops the request here; the false return covers callers that keep
                // running.
                Response.End();
                return false;
            }
            return true;
        }
        /// <summary>
        /// Wraps a name in brackets and doubles any closing bracket, so "my]db" becomes "[my]]db]";
        /// null gives "[]".
        /// </summary>
        private static string QuoteIdentifier(string value)
        {
            return "[" + (value ?? string.Empty).Replace("]", "]]") + "]";
        }
        /// <summary>
        /// Doubles single quotes for use inside a '...' literal, so "O'Neil" becomes "O''Neil". The
        /// caller supplies the surrounding quotes.
        /// </summary>
        private static string EscapeLiteral(string value)
        {
            return (value ?? string.Empty).Replace("'", "''");
        }
        /// <summary>
        /// Write access is proven by creating and deleting a file with a random ten-character name,
        /// which avoids touching any existing file. Any exception, including access denied, counts
        /// as no permission.
        /// </summary>
        protected bool CheckFolderPermission(string path)
        {
            string testFile = Path.Combine(path, StringHelper.GenRandomString(10) + ".txt");
            try
            {
                //尝试写文件
                using (FileStream fs = new FileStream(testFile, FileMode.Create, FileAccess.ReadWrite, FileShare.ReadWrite))
                {
                    fs.Close();
                }
                //判断文件是否存在
                if (File.Exists(testFile))
                {
                    File.Delete(testFile);
                    return true;
                }
                else
                {
                    return false;
                }
            }
            catch
            {
                return false;
            }
        }
        /// <summary>
        /// Connects the site login to master, which proves only that the login authenticates, not
        /// that it can reach the target catalog.
        /// </summary>
        protected bool CheckDbUserInfo()
        {
            string connectinoString = string.Format("server={0};uid={1};pwd={2};database={3}", this.db_server, this.db_userid, this.db_password, "master");
            Database db = new Database(DatabaseType.SqlServer, connectinoString);
            try
            {
                DbConnection sqlconn = db.CreateConnection(true);
                sqlconn.Close();
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Same test for the manager login; Step3 requires it to pass before saving anything.
        /// </summary>
        protected bool CheckDbManagerUserInfo()
        {
            string connectinoString = this.genDBStringForMasterByManager();
            Database db = new Database(DatabaseType.SqlServer, connectinoString);
            try
            {
                DbConnection sqlconn = db.CreateConnection(true);
                sqlconn.Close();
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Connects as manager to the target catalog itself and asks DB_ID for its id. NULL or a
        /// non-positive id gives false, and because a missing catalog makes the connection fail and
        /// land in the catch, true means the catalog exists and the manager can open it.
        /// </summary>
        protected bool CheckDatabaseExists()
        {
            try
            {
                string connectinoString = this.genDBStringByManager();
                string commandText = string.Format("SELECT DB_ID('{0}')", EscapeLiteral(this.db_initial_catalog));
                object result = ExcuteScalar(commandText, connectinoString);
                if (result == DBNull.Value)
                {
                    return false;
                }
                else
                {
                    if (Convert.ToInt32(result) > 0)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
            }
            catch (Exception)
            {
                return false;
            }
        }
        protected void ExcuteSQL(string commandText, DbConnection connection)
        {
        }
        /// <summary>
        /// Each call builds its own Database for the given connection string and runs a single
        /// batch.
        /// </summary>
        protected void ExcuteSQL(string commandText, string connectionString)
        {
            Database db = new Database(DatabaseType.SqlServer, connectionString);
            db.CustomSql(commandText).ExecuteNonQuery();
        }
        /// <summary>
        /// Splits on the same GO pattern as InstallTableAndSp, but runs each non-empty batch
        /// through ExcuteSQL on its own connection, stopping at the first one that throws.
        /// </summary>
        protected void ExecuteSqlWithSplit(string commandText, string connString)
        {
            // split sql
            List<string> sqls = new List<string>();
            string[] temp = Regex.Split(commandText, @"\s+GO\s+", RegexOptions.Multiline);
            sqls.AddRange(temp);

            sqls.ForEach(sql =>
            {
                sql = sql.Trim(new char[] { '\r', '\n', ' ', '\t' });
                if (!string.IsNullOrEmpty(sql))
                {
                    try
                    {
                        ExcuteSQL(sql, connString);
                    }
                    catch (Exception exp)
                    {
                        throw exp;
                    }
                }
            });
        }
        /// <summary>
        /// Returns the first column of the first row; CheckDatabaseExists relies on it for the
        /// DB_ID value.
        /// </summary>
        protected object ExcuteScalar(string commandText, string connectionString)
        {
            Database db = new Database(DatabaseType.SqlServer, connectionString);
            return db.CustomSql(commandText).ToScalar();
        }
        protected void CreateDatabaseUserForSql2000()
        {
            // The sa login is skipped, compared case-insensitively, because it already exists on
            // the server.
            if (string.Compare(this.db_userid, "sa", true) == 0)
            {
                return;
            }
            string connectinoString = genDBStringForMasterByManager();
            // Creates the server login in master with the system procedure; both values go into
            // quoted literals, hence EscapeLiteral.
            string commandText = string.Format("exec sp_addlogin '{0}','{1}'", EscapeLiteral(this.db_userid), EscapeLiteral(this.db_password));
            ExcuteSQL(commandText, connectinoString);
        }
        protected void CreateDatabaseUserForSql2008()
        {
            if (string.Compare(this.db_userid, "sa", true) == 0)
            {
                return;
            }
            string connectinoString = genDBStringForMasterByManager();
            // Login creation in statement form: the name is a bracketed identifier and only the
            // password is a literal. Expiration and policy checks are turned off.
            string commandText = string.Format("CREATE LOGIN {0} WITH PASSWORD='{1}', DEFAULT_DATABASE=[master], CHECK_EXPIRATION=OFF, CHECK_POLICY=OFF", QuoteIdentifier(this.db_userid), EscapeLiteral(this.db_password));
            ExcuteSQL(commandText, connectinoString);
        }
        protected void CreateUserMapForSql2000()
        {
            if (string.Compare(this.db_userid, "sa", true) == 0)
            {
                return;
            }
            string connectinoString = genDBStringForMasterByManager();
            // The connection is on master, so USE switches this batch into the new catalog before
            // granting access and adding the login to four roles, including db_owner.
            string commandText = string.Format("USE {0}; exec sp_grantdbaccess '{1}';EXEC sp_addrolemember 'db_datareader', '{1}';EXEC sp_addrolemember 'db_datawriter', '{1}';EXEC sp_addrolemember 'db_ddladmin', '{1}';EXEC sp_addrolemember 'db_owner', '{1}'",
                QuoteIdentifier(this.db_initial_catalog), EscapeLiteral(this.db_userid));
            try
            {
                ExcuteSQL(commandText, connectinoString);
            }
            catch
            {
                // Any failure is replaced by this generic message, so Step4 shows it instead of
                // the server's own error text.
                throw new Exception("创建数据库用户映射失败，请检查数据库管理员权限！或者该用户映射已经存在");
            }
        }
        protected void CreateUserMapForSql2008()
        {
            string connectinoString = genDBStringForMasterByManager();
            // The database user takes the same name as the login. {1} is used as an identifier and
            // {2} as a literal, so each is escaped its own way.
            string commandText = string.Format("USE {0}; CREATE USER {1} FOR LOGIN {1};EXEC sp_addrolemember 'db_datareader', '{2}';EXEC sp_addrolemember 'db_datawriter', '{2}';EXEC sp_addrolemember 'db_ddladmin', '{2}';EXEC sp_addrolemember 'db_owner', '{2}'",
                QuoteIdentifier(this.db_initial_catalog), QuoteIdentifier(this.db_userid), EscapeLiteral(this.db_userid));
            try
            {
                ExcuteSQL(commandText, connectinoString);
            }
            catch
            {
                throw new Exception("创建数据库用户映射失败，请检查数据库管理员权限！或者该用户映射已经存在");
            }
        }

        /// <summary>
        /// Lists every session whose database is the target catalog, kills each one and then drops
        /// the catalog, since DROP DATABASE fails while sessions are attached. This runs on master
        /// so the installer's own session is not in the list.
        /// </summary>
        protected void DeleteDatabase()
        {
            string connectinoString = genDBStringForMasterByManager();
            // 枚举进程
            string commandText = string.Format("select spid from master..sysprocesses where dbid=db_id('{0}')", EscapeLiteral(this.db_initial_catalog));
            Database database = new Database(DatabaseType.SqlServer, connectinoString);
            System.Data.IDataReader reader = database.CustomSql(commandText).ToDataReader();
            List<int> processlist = new List<int>();
            while (reader.Read())
            {
                processlist.Add(Convert.ToInt32(reader.GetValue(0)));
            }
            // The reader is closed before any kill command is sent.
            reader.Close();
            if (processlist.Count > 0)
            {
                commandText = string.Empty;
                processlist.ForEach(pid =>
                {
                    // Kill failures are ignored, for example a session that ended in the meantime;
                    // the DROP still runs and throws if sessions remain.
                    try
                    {
                        commandText = "kill " + pid + ";";
                        database.CustomSql(commandText).ExecuteNonQuery();
                    }
                    catch
                    {
                    }
                });
            }

            commandText = string.Format("DROP DATABASE {0}", QuoteIdentifier(this.db_initial_catalog));
            database.CustomSql(commandText).ExecuteNonQuery();
        }
        protected void CreateDatabase()
        {
            string connectinoString = genDBStringForMasterByManager();
            // Creates the catalog with server default options; it is run on master because the
            // catalog does not exist yet.
            string commandText = string.Format("Create Database {0}", QuoteIdentifier(this.db_initial_catalog));
            ExcuteSQL(commandText, connectinoString);
        }

    }
}
