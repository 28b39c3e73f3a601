<div id="divWritoff" runat="server" style="width: 100%; padding-bottom: 15px; display: none; overflow: auto; height: 445px; box-sizing: border-box;padding: 3px;">
                            <asp:GridView ID="grdWriteOff" runat="server" Width="100%" Style="box-sizing:border-box; margin-top: 0px;" BorderStyle="None" AutoGenerateColumns="False" CellPadding="10" class="CommonTable dataTable" GridLines="none">
                                <RowStyle  />

                                <AlternatingRowStyle />
                                <HeaderStyle  />
                                <HeaderStyle BackColor="#94c5f7" BorderColor="#bbd8ff"   Font-Bold="True" Font-Names="Arial,verdana,Tahoma" Font-Size="13px" ForeColor="Black" Height="35px"  />
                                <PagerSettings />
                                <PagerStyle  />
                                <Columns>
                                    <asp:TemplateField>
                                        <EditItemTemplate>
                                            <asp:TextBox ID="heading" runat="server"></asp:TextBox>
                                        </EditItemTemplate>
                                        <ItemTemplate>
                                            <asp:Label ID="Label2" runat="server">WAF</asp:Label>
                                        </ItemTemplate>
                                        </asp:TemplateField>
                                    <asp:BoundField DataField="Slno" HeaderText="Sl#" >
                                    <ItemStyle HorizontalAlign="Left" />
                                    <HeaderStyle CssClass="left" />
                                    </asp:BoundField>
                                    <asp:TemplateField HeaderText="MODULE">
                                        <EditItemTemplate>
                                            <asp:TextBox ID="TextBox2" runat="server" Text='<%# Bind("MODULE") %>'></asp:TextBox>
                                        </EditItemTemplate>
                                        <ItemTemplate>
                                            <asp:Label ID="lblModule" runat="server" CssClass="NewButton" Text='<%# Bind("MODULE") %>' Width="27px"></asp:Label>
                                            <asp:HiddenField ID="hCusCode" runat="server" Value='<%# Bind("CU_CODE") %>' />
                                            <asp:HiddenField ID="hPayDate" runat="server" Value='<%# Bind("PayDate") %>' />
                                            <asp:HiddenField ID="hModule" runat="server" Value='<%# Bind("MODULE") %>' />
                                            <asp:HiddenField ID="hCusName" runat="server" Value='<%# Bind("custname") %>' />
                                        </ItemTemplate>
                                        <HeaderStyle HorizontalAlign="Left" />
                                        <ItemStyle Width="5%" HorizontalAlign="Left" />
                                    </asp:TemplateField>
                                    <asp:TemplateField HeaderText="Customer">
                                        <EditItemTemplate>
                                            <asp:TextBox ID="TextBox1" runat="server" Text='<%# Bind("custname") %>'></asp:TextBox>
                                        </EditItemTemplate>
                                        <ItemTemplate>
                                            <asp:Label ID="Label1" runat="server" Text='<%# Bind("custname") %>'></asp:Label>
                                        </ItemTemplate>
                                        <HeaderStyle  HorizontalAlign="Left" />
                                        <ItemStyle  HorizontalAlign="Left" />
                                    </asp:TemplateField>
                                    <asp:BoundField DataField="PayDate" HeaderText="Pay Date">
                                    <ItemStyle Width="18%" HorizontalAlign="Left" />
                                    <HeaderStyle HorizontalAlign="Left" />
                                    </asp:BoundField>
                                    <asp:BoundField DataField="Writeoffamt" HeaderText="WriteOff Amt" DataFormatString="{0:##,##0.00}">
                                    <ItemStyle  Width="10%" HorizontalAlign="Right" />
                                    <HeaderStyle CssClass="RightAlign" />
                                    </asp:BoundField>
                                    <asp:TemplateField HeaderText="Update to Collection">
                                        <ItemTemplate>
                                            <asp:CheckBox ID="chkCancel" runat="server" ToolTip='<%# Eval("Writeoffamt") %>' AutoPostBack="true" OnCheckedChanged="chkCancel_CheckedChanged" />
                                        </ItemTemplate>
                                        <ItemStyle  HorizontalAlign="Center" />
                                        <HeaderStyle CssClass="AlignCenter" Width="10%" HorizontalAlign="Center" />
                                    </asp:TemplateField>
                                </Columns>
                            </asp:GridView>
                        </div>
                        <input type="button" id="btnSave" runat="server" title="Click to save" accesskey="S" class="NewButton" style="width: 94px;  font-size: 13px; height: 30px;" value="Save [Alt+S]" />
        <input type="button" id="btnExcel" runat="server" class="NewButton" style="width: 80px;  font-size: 13px;display: none" value="Excel" />
