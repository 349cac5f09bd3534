/*
 * Client-side helpers for a Windows Forms app that calls a web API: building query URLs from
 * object properties, sending authorized requests, turning error bodies into messages, and saving
 * downloaded files, plus grid and cursor utilities. GetResponse is the central path. It attaches
 * the shared static token as the Authorization header, then either posts the object as JSON
 * through HttpClient or turns it into a query string and sends it through modRequest. Bodies
 * containing the token-validation-failure text close the application. DownloadFiles and
 * GetFileName work from a Response's bytes and headers, and IsInsideFolder keeps written paths
 * under the target folder.
 */
using AsyncMethods.WebRequest;
using Newtonsoft.Json;
using RenraRo.Support.Web.Api.Receiver;
using RenraRo.Web.Api.DemoDesktopCSharp.Models;
using RenraRo.Web.Api.DemoDesktopCSharp.Shared;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Threading.Tasks;
using System.Web;
using System.Windows.Forms;
using static AsyncMethods.WebRequest.modRequest;

public class Helpers
{
    /// <summary>
    /// Shared by every Helpers instance. GetResponse sends it as the Authorization header value.
    /// </summary>
    private static string token;
    public static string UToken
    {
        get { return token; }
        set { token = value; }
    }

    /// <summary>
    /// The endpoint must supply its own "?", as in "File/FilePath?". Null-valued properties are
    /// skipped, so {a=1, b=null, c="x y"} appends "a=1&amp;c=x+y". A null object or any reflection
    /// error yields the base URL plus endpoint only.
    /// </summary>
    public string GetUrlFromObject<T>(object obj, string strEndpoint)
    {
        string sulrResult;
        string sUrl = modGeneral.g_address + strEndpoint;
        try
        {
            if (obj == null)
                return sUrl;

            System.Reflection.PropertyInfo[] objProperties = obj.GetType().GetProperties();
            var properties = new List<string>();
            foreach (var property in objProperties)
            {
                if (property.GetValue(obj, null) == null)
                {
                    continue;
                }

                properties.Add(property.Name + "=" + HttpUtility.UrlEncode(property.GetValue(obj, null).ToString()));
            }

            sulrResult = sUrl + string.Join("&", properties);
        }
        catch (Exception ex)
        {
            return sUrl;
        }

        return sulrResult;
    }

    /// <summary>
    /// Columns follow the order of T's properties, and Nullable&lt;int&gt; becomes an int column.
    /// Rows are filled positionally from those properties. The "Modules" case drops three columns
    /// after filling, and any failure returns null.
    /// </summary>
    public static DataTable ConvertToDataTable<T>(IList<T> list, string obj)
    {
        try
        {
            PropertyDescriptorCollection props = TypeDescriptor.GetProperties(typeof(T));
            DataTable table = new DataTable();

            for (int i = 0; i <= props.Count - 1; i++)
            {
                PropertyDescriptor prop = props[i];
                if (prop.PropertyType.IsGenericType && prop.PropertyType.GetGenericTypeDefinition() == typeof(Nullable<>))
                    table.Columns.Add(prop.Name, prop.PropertyType.GetGenericArguments()[0]);
                else
                    table.Columns.Add(prop.Name, prop.PropertyType);
            }
            // Sized to props.Count, one slot per column, and reused for every row because Rows.Add
            // copies the values.
            object[] values = new object[props.Count - 1 + 1];
            foreach (T item in list)
            {
                for (int i = 0; i <= values.Length - 1; i++)
                    values[i] = props[i].GetValue(item);
                table.Rows.Add(values);
            }

            switch (obj)
            {
                case "Modules":
                    table.Columns.Remove("system_name");
                    table.Columns.Remove("object_type");
                    table.Columns.Remove("display_name");
                    break;
            }

            return table;
        }
        catch (Exception e)
        {
            return null;
        }
    }
    public string GetErrorMessage(Response Response)
    {
        try
        {
            // Every square bracket is removed before parsing, so bracketed values reach the
            // deserializer without their brackets.
            var responseError = JsonConvert.DeserializeObject<ResponseModel>(Response.Body.Replace("[", "").Replace("]", ""));
            string errors = "";
            string message = "";

            if (responseError != null)
            {
                if (responseError.errors != null)
                {
                    // Username and password errors are joined with a space when both are present.
                    if (!string.IsNullOrEmpty(responseError.errors.username))
                        errors += responseError.errors.username;

                    if (!string.IsNullOrEmpty(responseError.errors.password))
                        errors += " " + responseError.errors.password;

                    message = string.Format(@"
                    Status: {0} - {1}
                    Title: {2}
                    Errors: {3}"
                     , Convert.ToInt32(Response.Result.StatusCode), Response.Result.StatusDescription, responseError.title, errors);

                    return message;
                }

                // Without an errors object, the unstripped body is parsed again for its message
                // field. The title still comes from the first parse.
                var responseAuthenticate = JsonConvert.DeserializeObject<AuthenticateModel>(Response.Body);
                errors += responseAuthenticate.message;

                message = string.Format(@"
                    Status: {0} - {1}
                    Title: {2}
                    Errors: {3}"
                 , Convert.ToInt32(Response.Result.StatusCode), Response.Result.StatusDescription, responseError.title, errors);

            }
            else
                message = modGeneral.g_strInternalServerError;

            return message;
        }
        catch (Exception e)
        {
            // Any parse or formatting failure, including a null Result, yields an empty message.
            return "";
        }
    }

    /// <summary>
    /// Returns null if anything outside the JSON branch throws. Callers reading Body or Result must
    /// allow for that.
    /// </summary>
    public async Task<Response> GetResponse<T>(Object obj, string endpoint, string type = "", bool isFormBody = false)
    {
        try
        {
            Options options = new Options();
            options.Headers = new WebHeaderCollection();
            options.Headers.Add("Authorization", token);

            if (isFormBody)
            {
                // With no object, the URL is the base address plus endpoint, and obj travels as
                // the JSON body instead.
                var queryUrl = GetUrlFromObject<object>(null, endpoint);

                try
                {
                    using (HttpClient httpClient = new HttpClient())
                    {
                        httpClient.DefaultRequestHeaders.Add("Authorization", token);

                        var settings = new JsonSerializerSettings()
                        {
                            Formatting = Formatting.Indented,
                            Converters = new List<JsonConverter>
        {
            new Api.DemoDesktopVB.NET.JsonSerializerConverter()
        }
                        };

                        var json = JsonConvert.SerializeObject(obj, settings);

                        var postResponse = await httpClient.PostAsync(
                            queryUrl,
                            new StringContent(json, System.Text.Encoding.UTF8, "application/json"));

                        // Both branches return the same shape, so the caller checks
                        // ResultInsert.IsSuccessStatusCode itself. Bytes and Body stay null here.
                        if (postResponse.IsSuccessStatusCode)
                        {
                            Response rsp = new Response();
                            rsp.ResultInsert = postResponse;
                            return rsp;
                        }
                        else
                        {
                            Response rsp = new Response();
                            rsp.ResultInsert = postResponse;
                            return rsp;
                        }
                    }
                }
                catch (Exception ex)
                {
                }

                // Reached only when the HttpClient call threw, giving a Response with every field
                // null.
                return new Response();
            }
            string sUrl = GetUrlFromObject<Object>(obj, endpoint);
            Response response = new Response();

            // Only the exact string "Post" sends a POST. Every other value, including the default
            // empty string, sends a GET.
            if (type == "Post")
                response = await modRequest.PostAsync(sUrl, options);
            else
                response = await modRequest.GetAsync(sUrl, options);

            if (response != null)
            {
                if (response.Body != null)
                    AccessDenied(response.Body);
            }

            return response;
        }
        catch (Exception ex)
        {
            return null;
        }
    }

    public void AccessDenied(string response)
    {
        // Any body containing the configured failure text shows it and ends the application, so
        // callers may not get to use the result.
        if (response.Contains(modGeneral.g_strTokenValidationFailed))
        {
            System.Windows.Forms.MessageBox.Show(response, "Error");
            Application.Exit();
        }
    }

    public async Task DownloadFiles(string fileName, Response response, bool unzip = true, string path = "")
    {
        // Needs a non-null Bytes array. A null path throws at the Replace below, and an empty path
        // writes nothing.
        if (response.Bytes.Length > 0)
        {
            // Doubled backslashes collapse to one, and quotes become spaces that Trim removes when
            // they sit at either end.
            path = path.Replace(@"\\", @"\").Replace('"', ' ').Trim();
            if (!string.IsNullOrEmpty(path))
            {
                bool exists = Directory.Exists(path);
                if (!exists)
                    Directory.CreateDirectory(path);

                // A Content-Type of "application/zip; charset=utf-8" gives "zip", and "image/png"
                // gives "png".
                var extension = response.Result.ContentType.Split(';')[0].Trim().Split('/').Last();

                FileInfo file = new FileInfo(Path.Combine(path, fileName + "." + extension));
                if (!IsInsideFolder(path, file.FullName))
                    return;
                // Deleted first because OpenWrite does not truncate, so a longer old file would
                // keep its trailing bytes.
                if (file.Exists)
                    file.Delete();

                using (Stream stream = new MemoryStream(response.Bytes))
                {
                    using (var fileStream = file.OpenWrite())
                    {
                        await stream.CopyToAsync(fileStream);
                    }
                }

                if (!unzip)
                {
                    try
                    {
                        // Entries whose resolved path falls outside the folder are skipped.
                        // Directory entries, which have an empty Name, only create their folder.
                        // Existing files are deleted because ExtractToFile without overwrite
                        // throws on them. Any failure stops extraction silently, leaving the files
                        // already written.
                        using (ZipArchive archive = ZipFile.OpenRead(file.FullName))
                        {
                            foreach (ZipArchiveEntry entry in archive.Entries)
                            {
                                string destinationPath = Path.GetFullPath(Path.Combine(path, entry.FullName));
                                if (!IsInsideFolder(path, destinationPath))
                                    continue;
                                Directory.CreateDirectory(Path.GetDirectoryName(destinationPath));
                                if (string.IsNullOrEmpty(entry.Name))
                                    continue;
                                FileInfo zipFile = new FileInfo(destinationPath);
                                if (zipFile.Exists)
                                    zipFile.Delete();

                                entry.ExtractToFile(destinationPath);
                            }
                            archive.Dispose();
                        }
                        file.Delete();
                    }
                    catch (Exception ex)
                    {

                    }
                }
            }
        }
    }

    private static bool IsInsideFolder(string folder, string fullPath)
    {
        string basePath = Path.GetFullPath(folder);
        // The trailing separator keeps "C:\data" from matching "C:\database\x". The comparison
        // ignores case.
        if (!basePath.EndsWith(Path.DirectorySeparatorChar.ToString()))
            basePath += Path.DirectorySeparatorChar;
        return Path.GetFullPath(fullPath).StartsWith(basePath, StringComparison.OrdinalIgnoreCase);
    }

    /// <summary>
    /// For a header of attachment; filename="report.zip" the steps leave "report". Without a
    /// header, the given name is kept.
    /// </summary>
    public string GetFileName(string fileName, string headerResponse)
    {
        if (string.IsNullOrEmpty(headerResponse))
            return fileName;
        else
            return headerResponse.Replace("attachment;", "").Trim().Replace("filename=", "").Replace(".zip", "").Replace('"', ' ').Trim();
    }

    public async Task<string> GetPathToDownload(long objetId)
    {
        try
        {
            FilePathParameter<long> parameters = new FilePathParameter<long>(objetId);

            var response = await GetResponse<object>(parameters, "File/FilePath?", "Get");

            // A null response from GetResponse throws here and is caught, so every failure returns
            // "".
            if (response.Body != null && response.Result.StatusCode == HttpStatusCode.OK)
                return response.Body;

            return "";
        }
        catch (Exception ex)
        {
            return "";
        }

    }

    /// <summary>
    /// Attaches the menu on each call. Header-row clicks return "". A right click moves the current
    /// cell to the clicked one, and a null cell value returns "".
    /// </summary>
    public string GetCopyCellGrid(object sender, DataGridViewCellMouseEventArgs e, ContextMenuStrip ContextMenuStrip)
    {
        string value = "";
        try
        {
            DataGridView d = sender as DataGridView;
            d.ContextMenuStrip = ContextMenuStrip;

            if (e.RowIndex < 0)
                return "";

            if (e.Button == MouseButtons.Right)
                d.CurrentCell = d.Rows[e.RowIndex].Cells[e.ColumnIndex];

            if (d.Rows[e.RowIndex].Cells[e.ColumnIndex].Value != null)
                value = d.Rows[e.RowIndex].Cells[e.ColumnIndex].Value.ToString();
        }
        catch (Exception ex)
        {

        }

        return value;
    }

    /// <summary>
    /// Invoke runs the cursor change on the control's UI thread, so async continuations can call
    /// this method.
    /// </summary>
    public void ShowLoading(bool show, Control control)
    {
        if (show)
            control.Invoke(new MethodInvoker(() => { control.Cursor = Cursors.WaitCursor; }));
        else
            control.Invoke(new MethodInvoker(() => { control.Cursor = Cursors.Default; }));
    }
}

public static class FileExtensions
{
    /// <summary>
    /// Reads the file only for the listed image extensions, compared in lowercase so ".PNG" passes.
    /// Blank or missing paths, other extensions and read errors all give an empty array.
    /// </summary>
    public static byte[] ToFileBytes(this string filePath)
    {
        try
        {
            // Extensions allowed
            string[] allowedExtensions = {
            ".jpg", ".jpeg", ".png", ".gif", ".bmp", ".tiff"
        };

            if (string.IsNullOrWhiteSpace(filePath))
                return Array.Empty<byte>();

            if (!File.Exists(filePath))
                return Array.Empty<byte>();

            if (string.IsNullOrWhiteSpace(filePath) || !File.Exists(filePath))
                return Array.Empty<byte>();

            var ext = Path.GetExtension(filePath).ToLowerInvariant();

            if (Array.Exists(allowedExtensions, e => e == ext))
                return File.ReadAllBytes(filePath);
        }
        catch (Exception ex)
        {
        }

        return Array.Empty<byte>();
    }
}
