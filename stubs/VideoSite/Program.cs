// Stand-in for the video site that Form1 searches: a small HTTP server on a loopback port (the
// first argument), reached through the program's http_proxy setting, so the addresses in Form1
// stay as they are. /results?search_query=W&page=N lists, 20 a page, the videos of catalogue.txt
// (an id and a title a line) whose title holds every word of W; /vi/ID/default.jpg answers a JPEG
// drawn for that id.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using System.Web;

static class Program
{
    private const int PageSize = 20;
    private static string[][] catalogue;

    static void Main(string[] args)
    {
        catalogue = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "catalogue.txt"))
            .Where(line => line.Trim() != "").Select(line => line.Trim().Split(new[] { ' ' }, 2)).ToArray();
        var listener = new TcpListener(IPAddress.Loopback, int.Parse(args[0]));
        listener.Start();
        while (true)
        {
            TcpClient client = listener.AcceptTcpClient();
            Task.Run(() => Serve(client));
        }
    }

    private static void Serve(TcpClient client)
    {
        using (client)
        using (NetworkStream stream = client.GetStream())
        {
            var reader = new StreamReader(stream, Encoding.ASCII);
            string[] request = (reader.ReadLine() ?? "").Split(' ');
            while (!string.IsNullOrEmpty(reader.ReadLine()))
            {
            }
            if (request.Length < 2)
            {
                return;
            }
            // A proxy is sent the whole address; its path and query are all that count here.
            var address = new Uri(new Uri("http://localhost/"), request[1]);
            Match picture = Regex.Match(address.AbsolutePath, "^/vi/([^/]+)/default.jpg$");
            string status = "200 OK", type = "text/html";
            byte[] body;
            if (address.AbsolutePath == "/results")
            {
                var query = HttpUtility.ParseQueryString(address.Query);
                int.TryParse(query["page"], out int page);
                body = Encoding.UTF8.GetBytes(ResultsPage(query["search_query"] ?? "", Math.Max(page, 1)));
            }
            else if (picture.Success)
            {
                type = "image/jpeg";
                body = Thumbnail(picture.Groups[1].Value);
            }
            else
            {
                status = "404 Not Found";
                body = new byte[0];
            }
            byte[] head = Encoding.ASCII.GetBytes("HTTP/1.1 " + status + "\r\nContent-Type: " + type + "\r\nContent-Length: " + body.Length + "\r\nConnection: close\r\nProxy-Connection: close\r\n\r\n");
            stream.Write(head, 0, head.Length);
            stream.Write(body, 0, body.Length);
        }
    }

    private static string ResultsPage(string search, int page)
    {
        string[] words = search.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
        List<string[]> found = catalogue
            .Where(video => words.All(word => video[1].Split(' ').Contains(word, StringComparer.OrdinalIgnoreCase)))
            .Skip((page - 1) * PageSize).Take(PageSize).ToList();
        var html = new StringBuilder("<html><body>\n");
        if (found.Count > 0)
        {
            html.Append("<!-- start search results -->\n");
            foreach (string[] video in found)
            {
                html.AppendFormat("<div class=\"result\"><a href=\"/watch?v={0}\"><img src=\"http://www.youtube.com/vi/{0}/default.jpg\"></a>\n", video[0]);
                html.AppendFormat("<a href=\"/watch?v={0}\" title=\"{1}\">{1}</a></div>\n", video[0], video[1]);
            }
            html.Append("<!-- end search results -->\n");
        }
        return html.Append("</body></html>\n").ToString();
    }

    private static byte[] Thumbnail(string id)
    {
        int hash = id.Aggregate(17, (sum, c) => sum * 31 + c);
        using (var bitmap = new Bitmap(120, 90))
        using (Graphics graphics = Graphics.FromImage(bitmap))
        using (var font = new Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold))
        using (var output = new MemoryStream())
        {
            graphics.Clear(Color.FromArgb(255, 40 + (hash & 0x7F), 40 + (hash >> 8 & 0x7F), 40 + (hash >> 16 & 0x7F)));
            graphics.DrawString(id, font, Brushes.White, new RectangleF(0, 0, 120, 90), new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center });
            bitmap.Save(output, ImageFormat.Jpeg);
            return output.ToArray();
        }
    }
}
